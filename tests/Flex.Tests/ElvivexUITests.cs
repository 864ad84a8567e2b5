/*
 * Tests the station's servers tree and server setup tab against an in-process video server, with
 * each test's saved server list kept in its own temporary VIConfig XML file. The constructor
 * points VIConfig at that file before a test body saves or loads anything, and Dispose deletes the
 * file afterwards. The tree test saves two entries, one reachable and one on a closed port, and
 * then polls their status. The tab test edits a list through the tab's controls and checks what is
 * saved, the tree nodes and the shared ArrayList.
 */
using System;
using System.Collections;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Windows.Forms;
using Elvivex.LIB;
using Elvivex.UI;
using Xunit;

namespace Flex.Tests
{
    /// <summary>
    /// Elvivex.UI (010, C#): the station's servers tree against the video-server stand-in (in-process,
    /// free port) and the server setup page; the saved list goes to a VIConfig XML file.
    /// </summary>
    public class ElvivexUITests : IDisposable
    {
        /// <summary>
        /// A new GUID per instance gives each test its own file, because xUnit builds a fresh
        /// instance for every test, so saved lists never leak between tests.
        /// </summary>
        readonly string m_file = Path.Combine(Path.GetTempPath(), "uitest-" + Guid.NewGuid().ToString("N") + ".xml");

        public ElvivexUITests() { VIConfig.SetConfigMode(VIConfig.ConfigSource.XMLFile, m_file, "MonitorStation"); }

        public void Dispose() { File.Delete(m_file); }

        static LocalServerItem Lsi(string name, int port)
        {
            LocalServerItem lsi = new LocalServerItem();
            lsi.Name = name;
            lsi.Server.IPAddress = "127.0.0.1";
            lsi.Server.CommandPort = port;
            return lsi;
        }

        /// <summary>
        /// Searches all descendants and casts the first match; a missing name throws
        /// IndexOutOfRangeException instead of returning null.
        /// </summary>
        static T Find<T>(Control parent, string name) where T : Control { return (T)parent.Controls.Find(name, true)[0]; }

        [Fact]
        public void TreeHasANodePerSavedServerAndReportsStatusChanges()
        {
            VideoServer.VideoServer vs = new VideoServer.VideoServer(0, null).Start();
            // Port 0 asks the OS for a free port, and stopping the listener straight away leaves
            // that port with nothing listening, so "Yard" can never connect.
            TcpListener closed = new TcpListener(IPAddress.Loopback, 0);
            closed.Start();
            int iClosedPort = ((IPEndPoint)closed.LocalEndpoint).Port;
            closed.Stop();
            LocalServerItem.SaveLocalServerItems(new ArrayList { Lsi("Lobby", vs.Port), Lsi("Yard", iClosedPort) });

            ArrayList aryLsi = null;
            // aryLsi starts null; the node texts below show the nodes are built from the saved
            // list, in saved order.
            MonitorServersTreeNode tn = new MonitorServersTreeNode(ref aryLsi);
            Assert.Equal(new[] { "Lobby", "Yard" }, tn.Nodes.Cast<TreeNode>().Select(n => n.Text));
            LocalServerItem lobby = ((ServerItem)tn.Nodes[0]).LSI;

            // The first poll changes both entries (Lobby to Connected, Yard to Disconnected) and
            // so returns true; the second poll finds nothing new and returns false, and after
            // vs.Stop Lobby drops and the poll returns true again.
            Assert.True(tn.MonitorUpdateStatus());
            Assert.Equal(LocalServerItem.ConnectionStatus.Connected, lobby.Status);
            Assert.Equal(VideoServer.VideoServer.Version, lobby.Server.Version);
            Assert.Equal(LocalServerItem.ConnectionStatus.Disconnected, ((ServerItem)tn.Nodes[1]).LSI.Status);
            Assert.False(tn.MonitorUpdateStatus());

            vs.Stop();
            Assert.True(tn.MonitorUpdateStatus());
            Assert.Equal(LocalServerItem.ConnectionStatus.Disconnected, lobby.Status);
        }

        [Fact]
        public void ServersOverviewTabSavesTheEditedList()
        {
            // These ports are never opened; the test only edits and saves the list.
            LocalServerItem gate = Lsi("Gate", 11111);
            ArrayList aryLsi = new ArrayList { gate, Lsi("Dock", 11112) };
            TreeView tv = new TreeView();
            tv.Nodes.Add(new MonitorServersTreeNode(ref aryLsi));
            Button btnApply = new Button();
            using (ServersOverviewTab tab = new ServersOverviewTab(tv, "admin", "", aryLsi))
            {
                tab.SetApplyButton(ref btnApply);
                tab.Show();
                // Apply stays disabled until an edit is made.
                Assert.False(btnApply.Enabled);
                ListBox lstServers = Find<ListBox>(tab, "lstServers");
                Find<TextBox>(tab, "txtName").Text = "Lobby";
                Find<TextBox>(tab, "txtAddress").Text = "127.0.0.2";
                Find<NumericUpDown>(tab, "numPort").Value = 12000;
                // Add appends Lobby as item 2, Remove on index 1 drops Dock, and Update renames
                // item 0 from Gate to Main gate, leaving Main gate and Lobby; the tree already
                // shows two nodes before anything is saved.
                Find<Button>(tab, "btnAdd").PerformClick();
                lstServers.SelectedIndex = 1;
                Find<Button>(tab, "btnRemove").PerformClick();
                lstServers.SelectedIndex = 0;
                Find<TextBox>(tab, "txtName").Text = "Main gate";
                Find<Button>(tab, "btnUpdate").PerformClick();
                Assert.True(btnApply.Enabled);
                Assert.Equal(2, ((TreeNode)tv.Nodes[0]).Nodes.Count);

                // Saving writes the list to the config file; each saved entry reads back as name
                // plus UniqueServerID, which here is address:port.
                tab.SaveServerInfo();
            }
            ArrayList saved = LocalServerItem.GetLocalServerItems();
            Assert.Equal(new[] { "Main gate:127.0.0.1:11111", "Lobby:127.0.0.2:12000" },
                saved.Cast<LocalServerItem>().Select(l => l.Name + ":" + l.Server.UniqueServerID));
            // The renamed entry is still the same object as before, so Update edits items in place
            // and the caller's ArrayList follows the edits.
            Assert.Same(gate, aryLsi[0]);
            Assert.Equal(2, aryLsi.Count);
            Assert.Equal(new[] { "Main gate", "Lobby" }, tv.Nodes[0].Nodes.Cast<TreeNode>().Select(n => n.Text));
        }
    }
}
