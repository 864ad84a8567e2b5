// Stand-in for the Infragistics WinForms controls: UltraFormManager and the UltraFormDockArea strips docked to the form's edges.
using System.ComponentModel;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinForm
{
    public class UltraFormManager : Component, ISupportInitialize
    {
        public UltraFormManager(IContainer container)
        {
            if (container != null) container.Add(this);
        }

        public Form Form { get; set; }
        public FormStyleSettings FormStyleSettings { get; } = new FormStyleSettings();

        public void BeginInit() { }

        /// <summary>The caption set in the designer becomes the form's title.</summary>
        public void EndInit()
        {
            if (Form != null && FormStyleSettings.Caption != null) Form.Text = FormStyleSettings.Caption;
        }
    }

    public class FormStyleSettings
    {
        public string Caption { get; set; }
        public Appearance CaptionAreaAppearance { get; set; }
    }

    public enum DockedPosition { Top, Bottom, Left, Right }

    public class UltraFormDockArea : Control
    {
        private DockedPosition m_position;

        /// <summary>The edge of the form the strip docks to.</summary>
        public DockedPosition DockedPosition
        {
            get { return m_position; }
            set
            {
                m_position = value;
                Dock = value == DockedPosition.Top ? DockStyle.Top : value == DockedPosition.Bottom ? DockStyle.Bottom : value == DockedPosition.Left ? DockStyle.Left : DockStyle.Right;
            }
        }

        public UltraFormManager FormManager { get; set; }
        public int InitialResizeAreaExtent { get; set; }
    }
}
