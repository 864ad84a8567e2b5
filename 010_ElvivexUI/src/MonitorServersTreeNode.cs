/*
 * Fills a tree node with one MonitorServerItem child per local server, taken from m_aryLsi or,
 * when that is null, from LocalServerItem.GetLocalServerItems(). MonitorUpdateStatus then walks
 * those children, reinitializing cameras where flagged and reporting whether anything changed.
 */
using System.Collections;
using System.Windows.Forms;

namespace Elvivex.UI {
    public class MonitorServersTreeNode : ServersTreeNode {

        public MonitorServersTreeNode(ref System.Collections.ArrayList aryLsi) : base(ref aryLsi, true)
        {
            AddMonitorServersList();
        }

        public void AddMonitorServersList() {
            if (m_aryLsi == null) {
                //Load the server list
                foreach (LocalServerItem lsiItem in LocalServerItem.GetLocalServerItems()) {
                    // A foreach variable cannot be passed by ref, so it is copied to a local
                    // first.
                    LocalServerItem tempLsi = lsiItem;
                    Nodes.Add(new MonitorServerItem(ref tempLsi));
                }
            } else {
                foreach (LocalServerItem lsiItem in m_aryLsi) {
                    LocalServerItem tempLSI = lsiItem;
                    Nodes.Add(new MonitorServerItem(ref tempLSI));
                }
            }
        }

        public bool MonitorUpdateStatus() {
            bool bRval = false;
            foreach (TreeNode tn in Nodes) {
                // Only children tagged "IPSERVER_NODE" are treated as servers; a child with a null
                // Tag would throw here.
                if (tn.Tag.ToString() == "IPSERVER_NODE") {
                    //Update Cams if Needs Update
                    if (((ServerItem)tn).LSI.NeedsUpdate) {
                        ((MonitorServerItem)tn).MonitorInitCameras();
                        ((ServerItem)tn).LSI.NeedsUpdate = false;
                        // NeedsUpdate is cleared after reinitializing, so cameras are rebuilt once
                        // per request.
                        bRval = true;
                    }
                    if (((ServerItem)tn).UpdateStatus())
                        bRval = true;
                }
            }
            // True if any server reinitialized cameras or its UpdateStatus returned true.
            return bRval;
        }
    }
}
