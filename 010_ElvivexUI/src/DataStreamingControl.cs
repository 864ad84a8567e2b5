using System;
using ElviVex.Management;

namespace Elvivex.UI
{
    public class DataStreamingControl
    {
        /// <summary>
        /// The live state of the cameras a server streams.
        /// </summary>
        public class CameraStatus
        {
            /// <summary>
            /// Tells the saved server with this UniqueServerID to reload the camera with the new
            /// record type (Reload_Camera: camera ID as FileName, type as Parameter1). Nothing is
            /// sent when no saved server has the ID.
            /// </summary>
            public static void SetRecordType(int iCameraID, String strUniqueServerID, Elvivex.LIB.VITypes.RecordingType rtType)
            {
                foreach (LocalServerItem lsi in LocalServerItem.GetLocalServerItems())
                {
                    if (lsi.Server.UniqueServerID != strUniqueServerID) continue;
                    RequestHeader rh = new RequestHeader();
                    rh.CommandCode = (int)CommandCodes.Reload_Camera;
                    rh.FileName = iCameraID.ToString();
                    rh.Parameter1 = ((int)rtType).ToString();
                    VI.SendRemoteRequest(lsi.Server.IPAddress, rh, lsi.Server.CommandPort);
                    return;
                }
            }
        }
    }
}
