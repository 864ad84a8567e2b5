// Example for the Flex access-control client (005): reads the service version, validates an operator,
// lists the doors of site 1, locks the first door and reads its status back.
// Run: mono DoorControl.exe [url] [apiKey] [operator] [password]
// (defaults fit the stand-in stubs/AccessControlServer started on port 8088)
using System;
using PrilaRio.dnaFusion.Flex.Common;
using PrilaRio.dnaFusion.Flex.V1;

namespace DoorControl
{
    static class Program
    {
        static void Main(string[] args)
        {
            string url = args.Length > 0 ? args[0] : "http://127.0.0.1:8088/";
            string key = args.Length > 1 ? args[1] : "demo-key";

            Console.WriteLine("Flex service version: " + XmlRpcProxy.Create<IFlexInfo>(url).Version());

            OperatorValidationResult op = new FlexV1_Operator { Url = url }.Validate(key,
                args.Length > 2 ? args[2] : "operator", args.Length > 3 ? args[3] : "secret");
            Console.WriteLine("Operator valid: " + op.Valid + " (" + op.Message + ")");

            DNADoor[] doors = new FlexV1_Hardware { Url = url }.FindAllDoors(key, 1);
            foreach (DNADoor d in doors)
                Console.WriteLine("Door " + d.Site + "/" + d.Controller + "/" + d.Door + ": " + d.Description);

            DNADoor door = doors[0];
            new FlexV1_DNAFusion { Url = url }.ControlDoorMode(key, door.Site, door.Controller, door.Door, DNADoorMode.Locked);
            DNAStatus status = new FlexV1_HardwareStatus { Url = url }.RetrieveStatus(key, new[] { door.PackedAddress })[0];
            Console.WriteLine(status.Description + ": mode " + status.DoorMode + ", updated " + status.LastUpdate);
        }
    }
}
