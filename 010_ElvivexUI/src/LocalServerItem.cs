using System;
using System.Collections;
using System.Collections.Generic;
using Elvivex.LIB;

namespace Elvivex.UI
{
    /// <summary>
    /// A video server in the station's own list: the name shown, the server's address and command
    /// port, and what the station has learned from it. The list is kept as one VIConfig value,
    /// "LocalServers": entries "name;address;port" joined by "|".
    /// </summary>
    public class LocalServerItem
    {
        public enum ConnectionStatus
        {
            Disconnected,
            Connected
        }

        private const String CONFIG_NAME = "LocalServers";

        public String Name = String.Empty;
        public LocalServer Server = new LocalServer();
        /// <summary>
        /// Set by ServerItem.UpdateStatus from the server's answer.
        /// </summary>
        public ConnectionStatus Status = ConnectionStatus.Disconnected;
        public ArrayList LayoutArray = new ArrayList();
        public List<DoorItem> DoorItems = new List<DoorItem>();
        /// <summary>
        /// Set for a new tree node and when the server is reached; the tree reloads the server's
        /// cameras on its next pass.
        /// </summary>
        public bool NeedsUpdate;

        /// <summary>
        /// The saved servers, in saved order; empty when none are saved.
        /// </summary>
        public static ArrayList GetLocalServerItems()
        {
            ArrayList aryLsi = new ArrayList();
            String strSaved = VIConfig.VIGetConfigureValue(CONFIG_NAME);
            if (String.IsNullOrEmpty(strSaved)) return aryLsi;
            foreach (String strEntry in strSaved.Split('|'))
            {
                String[] aryField = strEntry.Split(';');
                LocalServerItem lsi = new LocalServerItem();
                lsi.Name = aryField[0];
                lsi.Server.ServerName = aryField[0];
                lsi.Server.IPAddress = aryField[1];
                lsi.Server.CommandPort = Int32.Parse(aryField[2]);
                aryLsi.Add(lsi);
            }
            return aryLsi;
        }

        public static void SaveLocalServerItems(ArrayList aryLsi)
        {
            List<String> lstEntry = new List<String>();
            foreach (LocalServerItem lsi in aryLsi)
                lstEntry.Add(lsi.Name + ";" + lsi.Server.IPAddress + ";" + lsi.Server.CommandPort);
            VIConfig.VISetConfigureValue(CONFIG_NAME, String.Join("|", lstEntry.ToArray()));
        }
    }

    /// <summary>
    /// The server record of ElviVex.Management with what the station adds: the version the server
    /// reports and the ID the station knows it by.
    /// </summary>
    public class LocalServer : ElviVex.Management.IPServer
    {
        public String Version = String.Empty;

        /// <summary>
        /// Address and command port, e.g. "10.0.0.5:11111".
        /// </summary>
        public String UniqueServerID
        {
            get { return IPAddress + ":" + CommandPort; }
        }
    }
}
