/*
 * Builds the layout editor in code and keeps one copied list of layouts per server, indexed like
 * the server list. Choosing a server in the combo box redraws that server's layouts. Add appends a
 * LayoutClass built from the name, grid type and camera boxes, and Remove drops the selected
 * layout; both change only the copy. OK then writes every copy back and closes with
 * DialogResult.OK.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Windows.Forms;
using Elvivex.LIB;

namespace Elvivex.UI
{
    /// <summary>
    /// The custom layout editor: pick a server, then add or remove its layouts (a name, a grid
    /// type and the cameras). OK puts the edited lists into each server's LayoutArray; Cancel
    /// leaves them as they were.
    /// </summary>
    public class LayoutSetup : Form
    {
        /// <summary>
        /// The servers passed in. m_lstEdit[i] belongs to m_aryLsi[i], so the two lists must keep
        /// the same length and order.
        /// </summary>
        private ArrayList m_aryLsi;
        /// <summary>
        /// The layouts being edited, one list per server of m_aryLsi.
        /// </summary>
        private List<ArrayList> m_lstEdit = new List<ArrayList>();

        private ComboBox cboServers = new ComboBox();
        private ListBox lstLayouts = new ListBox();
        private TextBox txtName = new TextBox();
        private NumericUpDown numType = new NumericUpDown();
        private TextBox txtCameras = new TextBox();
        private Button btnAdd = new Button();
        private Button btnRemove = new Button();
        private Button btnOK = new Button();
        private Button btnCancel = new Button();

        /// <summary>
        /// lsi is the server shown first (the first of aryLsi when null).
        /// </summary>
        public LayoutSetup(LocalServerItem lsi, ArrayList aryLsi)
        {
            Text = "Layouts";
            ClientSize = new System.Drawing.Size(460, 230);
            cboServers.DropDownStyle = ComboBoxStyle.DropDownList;
            cboServers.SetBounds(8, 8, 200, 24);
            lstLayouts.SetBounds(8, 40, 200, 150);
            // aryEdit, aryName and aryLabel line up by index, and only the first three controls
            // get a label. Each row sits 28 pixels below the last: index 2 is at top 64, with its
            // label at top 68.
            Control[] aryEdit = { txtName, numType, txtCameras, btnAdd, btnRemove };
            String[] aryName = { "txtName", "numType", "txtCameras", "btnAdd", "btnRemove" };
            String[] aryLabel = { "Name", "Grid type", "Cameras" };
            for (int i = 0; i < aryEdit.Length; i++)
            {
                aryEdit[i].Name = aryName[i];
                aryEdit[i].SetBounds(300, 8 + i * 28, 150, 24);
                if (i < aryLabel.Length)
                    Controls.Add(new Label { Text = aryLabel[i], Left = 216, Top = 12 + i * 28, AutoSize = true });
                Controls.Add(aryEdit[i]);
            }
            btnAdd.Text = "Add";
            btnRemove.Text = "Remove";
            btnOK.Text = "OK";
            btnOK.SetBounds(290, 198, 75, 24);
            btnCancel.Text = "Cancel";
            btnCancel.SetBounds(375, 198, 75, 24);
            // Cancel closes the dialog through DialogResult without touching any LayoutArray, so
            // the edits held in m_lstEdit are dropped.
            btnCancel.DialogResult = DialogResult.Cancel;
            Controls.AddRange(new Control[] { cboServers, lstLayouts, btnOK, btnCancel });
            AcceptButton = btnOK;
            CancelButton = btnCancel;

            m_aryLsi = aryLsi;
            foreach (LocalServerItem lsiItem in aryLsi)
            {
                // A copy of the list, so Add and Remove change only the copy until OK. The
                // LayoutClass objects inside are shared, not cloned.
                m_lstEdit.Add(new ArrayList(lsiItem.LayoutArray));
                cboServers.Items.Add(lsiItem.Name);
            }
            // Handlers are attached after the lists are filled. The selection made below then
            // fires ShowLayouts for the first server shown.
            cboServers.SelectedIndexChanged += (s, e) => ShowLayouts();
            btnAdd.Click += btnAdd_Click;
            btnRemove.Click += btnRemove_Click;
            btnOK.Click += btnOK_Click;
            // With no servers, nothing is selected: CurrentLayouts returns null and Add does
            // nothing. An lsi that is not in aryLsi gives IndexOf -1, which Math.Max turns into 0.
            if (aryLsi.Count > 0)
                cboServers.SelectedIndex = lsi == null ? 0 : Math.Max(0, aryLsi.IndexOf(lsi));
        }

        private ArrayList CurrentLayouts()
        {
            if (cboServers.SelectedIndex < 0) return null;
            return m_lstEdit[cboServers.SelectedIndex];
        }

        private void ShowLayouts()
        {
            lstLayouts.Items.Clear();
            // By the time this runs, a server is selected, because the selection handler calls it
            // and lstLayouts only has items after that.
            foreach (LayoutClass lc in CurrentLayouts())
                lstLayouts.Items.Add(lc.Name);
        }

        private void btnAdd_Click(object sender, EventArgs e)
        {
            ArrayList aryLayouts = CurrentLayouts();
            if (aryLayouts == null) return;
            LayoutClass lc = new LayoutClass();
            lc.Name = txtName.Text;
            // NumericUpDown keeps its default range of 0 to 100 with no decimals, so LayoutType is
            // one of those whole numbers.
            lc.LayoutType = (int)numType.Value;
            lc.Cameras = txtCameras.Text;
            aryLayouts.Add(lc);
            ShowLayouts();
        }

        private void btnRemove_Click(object sender, EventArgs e)
        {
            if (lstLayouts.SelectedIndex < 0) return;
            // The list box shows layouts in the same order as the list, so its index removes the
            // matching LayoutClass.
            CurrentLayouts().RemoveAt(lstLayouts.SelectedIndex);
            ShowLayouts();
        }

        private void btnOK_Click(object sender, EventArgs e)
        {
            // Replaces the LayoutArray of every server, including servers the user never selected;
            // those get back an unchanged copy.
            for (int i = 0; i < m_lstEdit.Count; i++)
                ((LocalServerItem)m_aryLsi[i]).LayoutArray = m_lstEdit[i];
            DialogResult = DialogResult.OK;
            Close();
        }
    }
}
