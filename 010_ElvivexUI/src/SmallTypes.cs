using System;
using System.Drawing;
using System.Windows.Forms;
using Elvivex.LIB;

namespace Elvivex.UI
{
    public class MessageBoxVI
    {
        public static DialogResult ShowIt(String strText, String strCaption, MessageBoxButtons mbButtons, MessageBoxIcon mbIcon)
        {
            return MessageBox.Show(strText, strCaption, mbButtons, mbIcon);
        }
    }

    public class FormStyler
    {
        /// <summary>
        /// Gives the control and everything on it the station's colours: light text on dark, or
        /// dark text on light.
        /// </summary>
        public static void FormatControls(Control ctl, bool bDark)
        {
            ctl.BackColor = bDark ? Color.FromArgb(45, 45, 48) : SystemColors.Control;
            ctl.ForeColor = bDark ? Color.White : SystemColors.ControlText;
            foreach (Control ctlChild in ctl.Controls)
                FormatControls(ctlChild, bDark);
        }
    }

    /// <summary>
    /// A clip mark from the player: CommandObject is the time marked.
    /// </summary>
    public class CreateAClipCommand
    {
        public enum CommandType
        {
            Start_Clip,
            End_Clip
        }

        public CommandType Command;
        public Object CommandObject;
    }

    /// <summary>
    /// A camera's place in a layout.
    /// </summary>
    public class CameraLayoutItem
    {
    }

    public class MSTypes
    {
        /// <summary>
        /// The station's windows, as keys of its dialog table.
        /// </summary>
        public enum Dialogs
        {
            Live
        }
    }

    /// <summary>
    /// Base of the station's navigation panels.
    /// </summary>
    public class NavigationPanel : UserControl
    {
    }

    /// <summary>
    /// A step of a rule: what it does when the rule fires.
    /// </summary>
    public class TaskAction
    {
        public String Name = String.Empty;
    }

    /// <summary>
    /// Puts a door (by its DeviceAddressID) into a state.
    /// </summary>
    public class DoorState_Action : TaskAction
    {
        public int DoorID;
        public AccessControl.DoorState DoorState = AccessControl.DoorState.Lock;
    }

    /// <summary>
    /// A dialog that sets up one rule action for a server.
    /// </summary>
    public interface ActionSetupInterface
    {
        void Initialize(TaskAction ta, ref LocalServerItem lsi);
        DialogResult ShowDialog();
    }

    /// <summary>
    /// A page of the server setup dialog, the way TabSetupInterface is one of camera setup.
    /// </summary>
    public interface ServerSetupInterface
    {
        void SetApplyButton(ref Button btnApply);
        Form GetSetupForm();
        void SaveServerInfo();
    }
}
