/*
 * A borderless, docked page that edits the saved video servers. Rows in m_lstRows copy each
 * server's name, address and command port, and the list box mirrors them by index. Selecting a row
 * fills the edit boxes. Add, Update and Remove change only the rows, redraw the list and enable
 * the host's Apply button once one is set. SaveServerInfo then rewrites the caller's ArrayList
 * from the rows, keeps the existing LocalServerItem of each row that came from one, saves the list
 * and rebuilds the monitor-server nodes of the tree.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Windows.Forms;

namespace Elvivex.UI
{
    /// <summary>
    /// The server setup page: the saved servers, each a name, an address and a command port, with
    /// Add, Update (the selected one) and Remove. Changes stay on the page until SaveServerInfo,
    /// which puts them into the caller's list, saves that list and rebuilds the servers tree. The
    /// login given is the station user's; the page itself does not log in to the servers.
    /// </summary>
    public class ServersOverviewTab : Form, ServerSetupInterface
    {
        public delegate void ChangeFromTopMostHandler();
        /// <summary>
        /// For a page that opens its own dialogs: the host then stops being TopMost.
        /// </summary>
        public event ChangeFromTopMostHandler ChangeFromTopMost;

        /// <summary>
        /// A pending edit of one server. Lsi is the saved item the row came from, or null for a row
        /// added on this page; SaveServerInfo creates that item.
        /// </summary>
        private class ServerRow
        {
            public LocalServerItem Lsi;
            public String Name;
            public String Address;
            public int Port;
        }

        private TreeView m_tv;
        private ArrayList m_aryLsi;
        /// <summary>
        /// Kept in list-box order: lstServers index i shows m_lstRows[i], and Update and Remove
        /// depend on that match.
        /// </summary>
        private List<ServerRow> m_lstRows = new List<ServerRow>();
        /// <summary>
        /// Null until SetApplyButton is called; Changed enables it only once it is set.
        /// </summary>
        private Button m_btnApply;

        private ListBox lstServers = new ListBox();
        private TextBox txtName = new TextBox();
        private TextBox txtAddress = new TextBox();
        private NumericUpDown numPort = new NumericUpDown();
        private Button btnAdd = new Button();
        private Button btnUpdate = new Button();
        private Button btnRemove = new Button();

        public ServersOverviewTab(TreeView tv, String strUser, String strPassword, ArrayList aryLsi)
        {
            m_tv = tv;
            m_aryLsi = aryLsi;

            FormBorderStyle = FormBorderStyle.None;
            Dock = DockStyle.Fill;
            Text = "Servers";
            lstServers.SetBounds(8, 8, 200, 160);
            lstServers.Name = "lstServers";
            // Minimum stays at NumericUpDown's default of 0, so ports 0 to 65535 are accepted.
            // 11111 is what the box shows before any row is selected.
            numPort.Maximum = 65535;
            numPort.Value = 11111;
            // Each control sits 28 pixels below the previous one, so numPort at index 2 is at top
            // 64. The three buttons get no label.
            Control[] aryEdit = { txtName, txtAddress, numPort, btnAdd, btnUpdate, btnRemove };
            String[] aryEditName = { "txtName", "txtAddress", "numPort", "btnAdd", "btnUpdate", "btnRemove" };
            String[] aryLabel = { "Name", "Address", "Command port" };
            for (int i = 0; i < aryEdit.Length; i++)
            {
                aryEdit[i].Name = aryEditName[i];
                aryEdit[i].SetBounds(300, 8 + i * 28, 140, 24);
                if (i < aryLabel.Length)
                    Controls.Add(new Label { Text = aryLabel[i], Left = 216, Top = 12 + i * 28, AutoSize = true });
                Controls.Add(aryEdit[i]);
            }
            btnAdd.Text = "Add";
            btnUpdate.Text = "Update";
            btnRemove.Text = "Remove";
            Controls.Add(lstServers);

            // Rows copy the values, so edits change the rows and not the LocalServerItem objects
            // until SaveServerInfo.
            foreach (LocalServerItem lsi in aryLsi)
                m_lstRows.Add(new ServerRow { Lsi = lsi, Name = lsi.Name, Address = lsi.Server.IPAddress, Port = lsi.Server.CommandPort });
            ShowRows();

            lstServers.SelectedIndexChanged += lstServers_SelectedIndexChanged;
            btnAdd.Click += btnAdd_Click;
            btnUpdate.Click += btnUpdate_Click;
            btnRemove.Click += btnRemove_Click;
        }

        private void ShowRows()
        {
            lstServers.Items.Clear();
            foreach (ServerRow sr in m_lstRows)
                lstServers.Items.Add(sr.Name + " (" + sr.Address + ":" + sr.Port + ")");
        }

        private void Changed()
        {
            ShowRows();
            if (m_btnApply != null) m_btnApply.Enabled = true;
        }

        private void lstServers_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (lstServers.SelectedIndex < 0) return;
            ServerRow sr = m_lstRows[lstServers.SelectedIndex];
            txtName.Text = sr.Name;
            txtAddress.Text = sr.Address;
            // Loading the selected row into the boxes is what lets Update edit that row in place.
            numPort.Value = sr.Port;
        }

        private void btnAdd_Click(object sender, EventArgs e)
        {
            // Adds the row even when the name or address is empty or repeats an existing row. Lsi
            // stays null.
            m_lstRows.Add(new ServerRow { Name = txtName.Text, Address = txtAddress.Text, Port = (int)numPort.Value });
            Changed();
        }

        private void btnUpdate_Click(object sender, EventArgs e)
        {
            if (lstServers.SelectedIndex < 0) return;
            ServerRow sr = m_lstRows[lstServers.SelectedIndex];
            // Changes the row object itself, so a row that came from a saved server still carries
            // that LocalServerItem into SaveServerInfo.
            sr.Name = txtName.Text;
            sr.Address = txtAddress.Text;
            sr.Port = (int)numPort.Value;
            Changed();
        }

        private void btnRemove_Click(object sender, EventArgs e)
        {
            if (lstServers.SelectedIndex < 0) return;
            // Dropping the row leaves its LocalServerItem out of the list that SaveServerInfo
            // writes.
            m_lstRows.RemoveAt(lstServers.SelectedIndex);
            Changed();
        }

        /// <summary>
        /// Apply starts disabled and is enabled by each change.
        /// </summary>
        public void SetApplyButton(ref Button btnApply)
        {
            // The page keeps the same Button object the caller passed, so enabling it here shows
            // on the host.
            m_btnApply = btnApply;
            m_btnApply.Enabled = false;
        }

        public Form GetSetupForm()
        {
            return this;
        }

        public void SaveServerInfo()
        {
            // Clears the caller's list in place, so anything holding that same ArrayList sees the
            // new servers, in row order.
            m_aryLsi.Clear();
            foreach (ServerRow sr in m_lstRows)
            {
                // A kept row reuses its LocalServerItem, so LayoutArray, DoorItems and Status
                // survive a rename. A new row gets a fresh item, stored back in sr.Lsi so that a
                // second save reuses it.
                LocalServerItem lsi = sr.Lsi ?? new LocalServerItem();
                lsi.Name = sr.Name;
                lsi.Server.ServerName = sr.Name;
                lsi.Server.IPAddress = sr.Address;
                lsi.Server.CommandPort = sr.Port;
                sr.Lsi = lsi;
                m_aryLsi.Add(lsi);
            }
            LocalServerItem.SaveLocalServerItems(m_aryLsi);
            // Only MonitorServersTreeNode roots are touched. Their child nodes are cleared before
            // AddMonitorServersList is called on each.
            foreach (TreeNode tn in m_tv.Nodes)
            {
                MonitorServersTreeNode mstn = tn as MonitorServersTreeNode;
                if (mstn == null) continue;
                mstn.Nodes.Clear();
                mstn.AddMonitorServersList();
            }
        }
    }
}
