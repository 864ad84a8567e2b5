using System;
using System.Collections;
using System.Data.SqlClient;
using System.Drawing;
using System.Windows.Forms;
using ElviVex.Management;

namespace Elvivex.UI
{
    /// <summary>
    /// The root node of a servers tree; derived nodes add one child per server of m_aryLsi.
    /// </summary>
    public class ServersTreeNode : TreeNode
    {
        /// <summary>
        /// The caller's own list (null for the saved servers).
        /// </summary>
        protected ArrayList m_aryLsi;
        /// <summary>
        /// True for the Monitor Station's tree, the only kind built.
        /// </summary>
        protected bool m_bMonitor;

        public ServersTreeNode(ref ArrayList aryLsi, bool bMonitor) : base("Servers")
        {
            m_aryLsi = aryLsi;
            m_bMonitor = bMonitor;
        }
    }

    /// <summary>
    /// A tree node for one server; its text is the server's name, grey while not connected.
    /// </summary>
    public class ServerItem : TreeNode
    {
        public LocalServerItem LSI;

        public ServerItem(ref LocalServerItem lsi) : base(lsi.Name)
        {
            LSI = lsi;
            Tag = "IPSERVER_NODE";
            ForeColor = lsi.Status == LocalServerItem.ConnectionStatus.Connected ? SystemColors.WindowText : SystemColors.GrayText;
        }

        /// <summary>
        /// Asks the server for its status; on reaching it again also reads its version and, from the
        /// database (its IP_Servers row of the same address and command port), its ServerID, and
        /// marks its cameras for reloading. True when the connection status changed.
        /// </summary>
        public bool UpdateStatus()
        {
            LocalServerItem.ConnectionStatus csOld = LSI.Status;
            LSI.Status = CommandChannelCommands.GetServerStatus(LSI) == null ? LocalServerItem.ConnectionStatus.Disconnected : LocalServerItem.ConnectionStatus.Connected;
            if (LSI.Status == csOld) return false;
            if (LSI.Status == LocalServerItem.ConnectionStatus.Connected)
            {
                RequestHeader rh = new RequestHeader();
                rh.CommandCode = (int)CommandCodes.ServerVersion;
                String strVersion = null;
                VI.SendReceiveRemoteRequest(LSI.Server.IPAddress, rh, ref strVersion, LSI.Server.CommandPort);
                if (strVersion != null) LSI.Server.Version = strVersion;
                using (SqlCommand cmd = DB.VISQLCommand())
                    if (cmd.Connection != null) using (cmd.Connection)
                    {
                        cmd.CommandText = "SELECT ServerID FROM IP_Servers WHERE IPAddress = @IPAddress AND CommandPort = @CommandPort";
                        cmd.Parameters.AddWithValue("@IPAddress", LSI.Server.IPAddress);
                        cmd.Parameters.AddWithValue("@CommandPort", LSI.Server.CommandPort);
                        LSI.Server.ServerID = Convert.ToInt32(cmd.ExecuteScalar());
                        LSI.NeedsUpdate = true;
                    }
            }
            ForeColor = LSI.Status == LocalServerItem.ConnectionStatus.Connected ? SystemColors.WindowText : SystemColors.GrayText;
            return true;
        }
    }

    public class MonitorServerItem : ServerItem
    {
        /// <summary>
        /// The tree's next pass lists the server's cameras, also for a node rebuilt after setup.
        /// </summary>
        public MonitorServerItem(ref LocalServerItem lsi) : base(ref lsi)
        {
            lsi.NeedsUpdate = true;
        }

        /// <summary>
        /// One child per camera of the server's record (none for a server not in the database).
        /// </summary>
        public void MonitorInitCameras()
        {
            Nodes.Clear();
            IPCameras cams = LSI.Server.IPCameras;
            if (cams == null) return;
            foreach (IPCamera cam in cams)
                Nodes.Add(cam.CameraName);
        }
    }

    /// <summary>
    /// A named group of servers.
    /// </summary>
    public class ServersGroupNode : TreeNode
    {
        private ArrayList m_aryLsi;

        public ServersGroupNode(String strName, ArrayList aryLsi) : base(strName)
        {
            m_aryLsi = aryLsi;
        }

        public bool IsServerInList(String strName)
        {
            foreach (LocalServerItem lsi in m_aryLsi)
                if (lsi.Name == strName) return true;
            return false;
        }
    }
}
