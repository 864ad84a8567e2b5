// Stands in for the access-control server that the Flex client (005) calls: a plain XML-RPC server on
// 127.0.0.1 that answers the methods the jobs use, by their wire names, and keeps its state in memory
// (doors of site 1 / controller 1, their modes, events, one alarm, people, credentials, access levels).
// Every call but FlexInfo.* takes the apiKey first; a wrong key gets a fault. The operator is "operator"
// with password "secret"; a door's packed address is site << 32 | controller << 16 | door.
// Run: mono AccessControlServer.exe <port> [apiKey]   (the key defaults to "demo-key")
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net;
using System.Text;
using System.Threading;
using System.Xml.Linq;
using CookComputing.XmlRpc;
using Record = System.Collections.Generic.Dictionary<string, object>;

namespace AccessControlServer
{
    public class Server : IDisposable
    {
        public const string DefaultKey = "demo-key";

        readonly HttpListener listener = new HttpListener();
        readonly string apiKey;
        readonly Dictionary<string, Func<object[], object>> methods = new Dictionary<string, Func<object[], object>>();
        readonly List<Record> doors = new List<Record>();
        readonly List<Record> events = new List<Record>();
        readonly List<Record> alarms = new List<Record>();
        readonly Dictionary<int, Record> people = new Dictionary<int, Record>();
        readonly Dictionary<int, Record> credentials = new Dictionary<int, Record>();
        readonly List<Record> cardLevels = new List<Record>();
        int nextId = 1;

        public static void Main(string[] args)
        {
            using (var server = new Server(int.Parse(args[0]), args.Length > 1 ? args[1] : DefaultKey))
            {
                server.Start();
                Console.WriteLine("Access-control stand-in listening on " + server.Url);
                Thread.Sleep(Timeout.Infinite);
            }
        }

        public Server(int port, string apiKey)
        {
            this.apiKey = apiKey;
            Url = "http://127.0.0.1:" + port + "/";
            listener.Prefixes.Add(Url);
            string[] names = { "Front door", "Back door", "Server room" };
            for (int d = 1; d <= names.Length; d++)
                doors.Add(R("Site", 1, "Controller", 1, "Door", d, "Description", names[d - 1],
                    "PackedAddress", (1L << 32) | (1L << 16) | (long)d, "DoorMode", "CardOnly", "LastUpdate", Now()));
            alarms.Add(R("AlarmID", 1, "Description", "Back door forced open", "Pending", false, "DispatchText", ""));

            Add("FlexInfo.Version", a => "1.22");
            Add("FlexInfo.Clients", a => new[] { R("Name", "Flex stand-in", "Version", "1.22") });
            Add("FlexPermissions.CanInvoke", a => methods.Keys.Where(k => !k.StartsWith("FlexInfo.")).ToArray());
            Add("FlexPermissions.CanNotInvoke", a => new string[0]);

            Add("FlexV1_Operator.Validate", a =>
            {
                bool ok = (string)a[1] == "operator" && (string)a[2] == "secret";
                return R("Valid", ok, "Message", ok ? "Welcome " + a[1] : "Unknown operator or wrong password");
            });
            Add("FlexV1_Operator.LogOff", a => null);

            Add("FlexV1_Hardware.FindAllControllers", a => new[] { R("Site", 1, "Controller", 1, "Description", "Main controller") });
            Add("FlexV1_Hardware.FindAllDoors", a => doors.Where(d => d["Site"].Equals(a[1])).ToArray());
            Add("FlexV1_Hardware.FindDoors", a => doors.Where(d => d["Site"].Equals(a[1]) && d["Controller"].Equals(a[2])).ToArray());
            Add("FlexV1_Hardware.FindDoor", a => Door(a));
            Add("FlexV1_Hardware.FindAccessLevels", a => new[] {
                R("Site", a[1], "Controller", a[2], "AccessLevel", 1, "Description", "All doors"),
                R("Site", a[1], "Controller", a[2], "AccessLevel", 2, "Description", "Front door only") });

            Add("FlexV1_DNAFusion.ControlDoorMode", a =>
            {
                Record door = Door(a);
                door["DoorMode"] = a[4];
                door["LastUpdate"] = Now();
                Event("Door mode set to " + a[4], door);
                return null;
            });
            Add("FlexV1_DNAFusion.MomentaryUnlockDoor", a =>
            {
                Event("Momentary unlock", Door(a));
                return null;
            });
            Add("FlexV1_DNAFusion.SendEvent", a =>
            {
                Event((string)((Record)a[1])["Description"], null);
                return true;
            });
            Add("FlexV1_DNAFusion.PendingAlarm", a =>
            {
                Record alarm = alarms.First(x => x["AlarmID"].Equals(((Record)a[1])["AlarmID"]));
                alarm["Pending"] = (string)a[2] == "Set";
                alarm["DispatchText"] = a[3];
                return null;
            });

            Add("FlexV1_HardwareStatus.ConnectedToSites", a => ((object[])a[1]).Select(s => s.Equals(1)).ToArray());
            Add("FlexV1_HardwareStatus.CurrentAlarms", a => alarms.ToArray());
            Add("FlexV1_HardwareStatus.RetrieveStatus", a => Status(a, DateTime.MinValue));
            Add("FlexV1_HardwareStatus.RetrieveUpdatedStatus", a => Status(a, (DateTime)a[2]));

            Add("FlexV1_Events.Get", a => events.Where(e => (long)e["EventID"] > (long)a[1] && ((long)a[2] <= 0 || (long)e["EventID"] <= (long)a[2]))
                .Take((int)a[3]).ToArray());
            Add("FlexV1_Events.RetrieveEventGroups", a => new[] { R("ID", 1, "Name", "Access"), R("ID", 2, "Name", "Alarms") });

            Add("FlexV1.AddPersonnelRecord", a => Store(people, "UserID", (Record)a[1]));
            Add("FlexV1.PersonnelByID", a => Find(people, a[1], "person"));
            Add("FlexV1.InstantSearch", a => people.Values.Where(p => (p["FirstName"] + " " + p["LastName"])
                .IndexOf((string)a[1], StringComparison.OrdinalIgnoreCase) >= 0).ToArray());
            Add("FlexV1.PersonnelPhoto", a => Find(people, a[1], "person")["Photo"]);
            Add("FlexV1.DeletePersonnelRecord", a => people.Remove((int)a[1]));
            Add("FlexV1.AddCredential", a => Store(credentials, "CredentialID", (Record)a[1]));
            Add("FlexV1.CredentialByID", a => Find(credentials, a[1], "credential"));
            Add("FlexV1.CredentialsByUserID", a => credentials.Values.Where(c => c["UserID"].Equals(a[1])).ToArray());
            Add("FlexV1.DeactivateCredentialByID", a =>
            {
                Find(credentials, a[1], "credential")["Active"] = false;
                return true;
            });
            Add("FlexV1.ApplyAccessLevelsToCredential", a =>
            {
                Find(credentials, a[1], "credential");
                foreach (Record level in (object[])a[2])
                    cardLevels.Add(R("CredentialID", a[1], "Site", level["Site"], "Controller", level["Controller"], "AccessLevel", level["AccessLevel"]));
                return true;
            });
            Add("FlexV1.AccessLevelsAssignedToCredential", a => cardLevels.Where(l => l["CredentialID"].Equals(a[1])).ToArray());
            Add("FlexV1.RetrieveCardTypes", a => new[] { R("ID", 1, "Name", "Proximity"), R("ID", 2, "Name", "Smart card") });
            Add("FlexV1.ClientSettings", a => new[] { R("Name", "SiteName", "Value", "Stand-in site") });

            Add("FlexV1_InfoReady.DoorTraceHistory", a => Trace(a[3], a[4], a[5], a[6], a[7]).Skip((int)a[1]).Take((int)a[2]).ToArray());
            Add("FlexV1_InfoReady.DoorTraceHistoryCount", a => Trace(a[1], a[2], a[3], a[4], a[5]).Count());
        }

        public string Url { get; private set; }

        public void Start()
        {
            listener.Start();
            new Thread(() =>
            {
                while (listener.IsListening)
                {
                    HttpListenerContext context;
                    try { context = listener.GetContext(); }
                    catch (Exception) { return; }
                    ThreadPool.QueueUserWorkItem(_ => Handle(context));
                }
            }) { IsBackground = true }.Start();
        }

        public void Dispose()
        {
            listener.Close();
        }

        void Handle(HttpListenerContext context)
        {
            XElement answer;
            try
            {
                XElement call = XElement.Load(context.Request.InputStream);
                string name = (string)call.Element("methodName");
                object[] args = call.Elements("params").Elements("param")
                    .Select(p => XmlRpcValue.FromXml(p.Element("value"), typeof(object))).ToArray();
                Func<object[], object> method;
                if (!methods.TryGetValue(name, out method)) throw new Fault(1, "Unknown method " + name);
                if (!name.StartsWith("FlexInfo.") && (args.Length == 0 || !apiKey.Equals(args[0]))) throw new Fault(2, "Invalid apiKey");
                object result;
                lock (methods) result = method(args);
                answer = new XElement("params", new XElement("param", XmlRpcValue.ToXml(result, EnumMapping.String)));
            }
            catch (Exception ex)
            {
                var fault = ex as Fault;
                answer = new XElement("fault", XmlRpcValue.ToXml(R("faultCode", fault == null ? 3 : fault.Code, "faultString", ex.Message), EnumMapping.Number));
            }
            byte[] body = Encoding.UTF8.GetBytes("<?xml version=\"1.0\"?>" + new XElement("methodResponse", answer).ToString(SaveOptions.DisableFormatting));
            context.Response.ContentType = "text/xml";
            context.Response.ContentLength64 = body.Length;
            context.Response.OutputStream.Write(body, 0, body.Length);
            context.Response.Close();
        }

        void Add(string name, Func<object[], object> method)
        {
            methods.Add(name, method);
        }

        static Record R(params object[] pairs)
        {
            var r = new Record();
            for (int i = 0; i < pairs.Length; i += 2) r[(string)pairs[i]] = pairs[i + 1];
            return r;
        }

        static DateTime Now()
        {
            DateTime now = DateTime.Now;
            return now.AddTicks(-(now.Ticks % TimeSpan.TicksPerSecond));
        }

        Record Door(object[] a)
        {
            Record door = doors.FirstOrDefault(d => d["Site"].Equals(a[1]) && d["Controller"].Equals(a[2]) && d["Door"].Equals(a[3]));
            if (door == null) throw new Fault(4, "No such door");
            return door;
        }

        void Event(string description, Record door)
        {
            events.Add(R("EventID", (long)events.Count + 1, "EventTime", Now(), "Description", description,
                "PackedAddress", door == null ? 0L : door["PackedAddress"]));
        }

        Record[] Status(object[] a, DateTime since)
        {
            return doors.Where(d => ((object[])a[1]).Contains(d["PackedAddress"]) && (DateTime)d["LastUpdate"] >= since).ToArray();
        }

        IEnumerable<Record> Trace(object site, object controller, object door, object start, object stop)
        {
            object address = Door(new[] { null, site, controller, door })["PackedAddress"];
            return events.Where(e => e["PackedAddress"].Equals(address) && (DateTime)e["EventTime"] >= (DateTime)start && (DateTime)e["EventTime"] <= (DateTime)stop)
                .Select(e => R("EventTime", e["EventTime"], "Description", e["Description"]));
        }

        int Store(Dictionary<int, Record> table, string idName, Record record)
        {
            int id = nextId++;
            record[idName] = id;
            table[id] = record;
            return id;
        }

        static Record Find(Dictionary<int, Record> table, object id, string what)
        {
            Record r;
            if (!table.TryGetValue((int)id, out r)) throw new Fault(4, "No such " + what);
            return r;
        }

        class Fault : Exception
        {
            public Fault(int code, string message) : base(message) { Code = code; }
            public int Code { get; private set; }
        }
    }
}
