// Stands in for the video server of the command channel: a plain TCP server on 127.0.0.1 that reads
// one serialized request per connection (ElviVex.Management.RequestHeader, or Elvivex.LIB's
// RequestHeaderObj, written by ClassToStream) and answers the way the caller reads the answer:
//   Ptz_Operation (1) and other codes - status byte 1 (VI.StartClient reads it);
//   ServerVersion (160)               - a serialized string, Version (VI.SendReceiveRemoteRequest);
//   FileDownload (150)                - 8-byte length, then the file's bytes from the folder given;
//   Health_Monitor (6)                - a serialized HealthMonitorStatus: MaxCameras, and as available
//                                       those not yet saved (Elvivex.UI CommandChannelCommands.GetServerStatus);
//   RequestHeaderObj                  - nothing (VI.SendRemoteRequest waits for no answer); a
//                                       ModifyIPCamera (302) one saves camera IntParameter's record type.
// Each request it keeps is one line in Received and on its output, e.g.
//   ptz camera=5 action=cmdPanLeft speed=40
//   event CameraSwitch iData1=1 iData2=5 iData3=0 strData1=op user=Administrator
// Run: mono VideoServer.exe <port, 0 for any free one> [files folder] [version, 1.0.0.0 by default];
// it prints "port <n>" first.
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Runtime.Serialization.Formatters.Binary;
using System.Threading;
using ElviVex.Management;
using Elvivex.LIB;

namespace VideoServer
{
    public class VideoServer
    {
        public static string Version = "1.0.0.0";
        public readonly List<string> Received = new List<string>();
        public int MaxCameras = 16;
        public string SerialNumber = "VS-STANDIN-1";
        // Camera ID -> record type, as ModifyIPCamera saved it.
        public readonly Dictionary<int, object> Cameras = new Dictionary<int, object>();
        public int Port { get { return ((IPEndPoint)m_listener.LocalEndpoint).Port; } }
        public TextWriter Log;

        readonly TcpListener m_listener;
        readonly string m_folder;

        public VideoServer(int port, string folder)
        {
            m_folder = folder ?? ".";
            m_listener = new TcpListener(IPAddress.Loopback, port);
        }

        public VideoServer Start()
        {
            m_listener.Start();
            new Thread(AcceptLoop) { IsBackground = true }.Start();
            return this;
        }

        public void Stop() { m_listener.Stop(); }

        void AcceptLoop()
        {
            try
            {
                while (true)
                {
                    TcpClient c = m_listener.AcceptTcpClient();
                    ThreadPool.QueueUserWorkItem(_ => Serve(c));
                }
            }
            catch (SocketException) { }
            catch (ObjectDisposedException) { }
        }

        void Serve(TcpClient c)
        {
            using (c)
            using (NetworkStream ns = c.GetStream())
            {
                try
                {
                    object o = new BinaryFormatter().Deserialize(ns);
                    byte[] answer = Answer(o);
                    if (answer != null) ns.Write(answer, 0, answer.Length);
                }
                catch (Exception ex) { Keep("error " + ex.Message); }
            }
        }

        // Keeps the request and returns the bytes to answer with, or null for none.
        byte[] Answer(object o)
        {
            RequestHeaderObj rho = o as RequestHeaderObj;
            if (rho != null)
            {
                ServerEventItem ev = rho.Item as ServerEventItem;
                if (ev != null)
                    Keep(string.Format("event {0} iData1={1} iData2={2} iData3={3} strData1={4} user={5}",
                        ev.GetEvent, ev.iData1, ev.iData2, ev.iData3, ev.strData1, rho.UserName));
                else
                    Keep(string.Format("request {0} item={1} user={2}", rho.CommandCode, rho.Item, rho.UserName));
                if (rho.CommandCode == (int)CommandCodes.ModifyIPCamera)
                    lock (Cameras) Cameras[rho.IntParameter] = rho.Item;
                return null;
            }
            RequestHeader rh = (RequestHeader)o;
            switch ((CommandCodes)rh.CommandCode)
            {
                case CommandCodes.Ptz_Operation:
                    Keep(string.Format("ptz camera={0} action={1} speed={2}", rh.FileName, rh.Parameter1, rh.FrameNumber));
                    return new byte[] { 1 };
                case CommandCodes.ServerVersion:
                    Keep("version");
                    return ClassToStream.SerializeToArray(Version);
                case CommandCodes.Health_Monitor:
                    Keep("status");
                    HealthMonitorStatus hms = new HealthMonitorStatus();
                    hms.MaxCameras = MaxCameras;
                    lock (Cameras) hms.AvialableCameras = MaxCameras - Cameras.Count;
                    hms.SerialNumber = SerialNumber;
                    return ClassToStream.SerializeToArray(hms);
                case CommandCodes.FileDownload:
                    string name = rh.FileName.Substring(rh.FileName.LastIndexOfAny(new[] { '\\', '/' }) + 1);
                    Keep("file " + name);
                    byte[] data = File.ReadAllBytes(Path.Combine(m_folder, name));
                    MemoryStream ms = new MemoryStream();
                    ms.Write(BitConverter.GetBytes((long)data.Length), 0, 8);
                    ms.Write(data, 0, data.Length);
                    return ms.ToArray();
                default:
                    Keep(string.Format("cmd {0} file={1} param={2} frame={3}", rh.CommandCode, rh.FileName, rh.Parameter1, rh.FrameNumber));
                    return new byte[] { 1 };
            }
        }

        void Keep(string line)
        {
            lock (Received) Received.Add(line);
            TextWriter log = Log;
            if (log != null) lock (log) { log.WriteLine(line); log.Flush(); }
        }

        static void Main(string[] args)
        {
            VideoServer s = new VideoServer(int.Parse(args[0]), args.Length > 1 ? args[1] : ".");
            s.Log = Console.Out;
            if (args.Length > 2) Version = args[2];
            s.Start();
            Console.WriteLine("port " + s.Port);
            Thread.Sleep(Timeout.Infinite);
        }
    }
}
