using System;
using System.Net.Sockets;
using System.Runtime.Serialization.Formatters.Binary;
using Elvivex.LIB;

namespace Elvivex.UI
{
    /// <summary>
    /// Requests to a video server over its command channel (TCP, the server's command port), in
    /// the serialized RequestHeader form the channel carries.
    /// </summary>
    public class CommandChannelCommands
    {
        /// <summary>
        /// The server's licence counts (Health_Monitor), or null when it cannot be reached or
        /// answers with anything else.
        /// </summary>
        public static HealthMonitorStatus GetServerStatus(LocalServerItem lsi)
        {
            ElviVex.Management.RequestHeader rh = new ElviVex.Management.RequestHeader();
            rh.CommandCode = (int)ElviVex.Management.CommandCodes.Health_Monitor;
            try
            {
                using (TcpClient tc = new TcpClient(lsi.Server.IPAddress, lsi.Server.CommandPort))
                using (NetworkStream ns = tc.GetStream())
                {
                    tc.ReceiveTimeout = 5000;
                    byte[] bSend = ElviVex.Management.ClassToStream.SerializeToArray(rh);
                    ns.Write(bSend, 0, bSend.Length);
                    return new BinaryFormatter().Deserialize(ns) as HealthMonitorStatus;
                }
            }
            catch (Exception)
            {
                return null;
            }
        }

        /// <summary>
        /// Sends the camera's record type to its server (ModifyIPCamera, camera ID as the
        /// parameter); no answer is awaited.
        /// </summary>
        public static void SaveCameraToSystem(Camera cCamera, LocalServerItem lsi)
        {
            RequestHeaderObj rh = new RequestHeaderObj();
            rh.CommandCode = (int)ElviVex.Management.CommandCodes.ModifyIPCamera;
            rh.IntParameter = cCamera.CameraID;
            rh.Item = cCamera.RecordingType;
            VI.SendRemoteRequest(lsi.Server.IPAddress, ElviVex.Management.ClassToStream.SerializeToArray(rh), lsi.Server.CommandPort);
        }
    }
}
