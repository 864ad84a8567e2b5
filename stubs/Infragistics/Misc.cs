// Stand-in for the Infragistics WinForms controls: UltraButton, UltraLabel and UltraPanel over the WinForms Button, Label and Panel.
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.Misc
{
    public class UltraButton : Button
    {
        private Appearance m_appearance;
        private UIElementButtonStyle m_style;
        private Size m_padding;

        public Appearance Appearance
        {
            get { return m_appearance; }
            set { m_appearance = value; if (value != null) value.ApplyTo(this); }
        }

        public UIElementButtonStyle ButtonStyle
        {
            get { return m_style; }
            set
            {
                m_style = value;
                FlatStyle = value == UIElementButtonStyle.FlatBorderless ? FlatStyle.Flat : FlatStyle.Standard;
                FlatAppearance.BorderSize = value == UIElementButtonStyle.FlatBorderless ? 0 : 1;
            }
        }

        /// <summary>Horizontal and vertical padding, as the designer gives it.</summary>
        public new Size Padding
        {
            get { return m_padding; }
            set { m_padding = value; base.Padding = new Padding(value.Width, value.Height, value.Width, value.Height); }
        }

        /// <summary>
        /// ImageSize, ShowOutline, UseHotTracking and WrapText are only stored here, while
        /// Infragistics uses them when drawing the button, for example to highlight it under the
        /// mouse with hot tracking.
        /// </summary>
        public Size ImageSize { get; set; }
        public bool ShowFocusRect { get; set; } = true;
        public bool ShowOutline { get; set; } = true;
        public bool UseAppStyling { get; set; } = true;
        public DefaultableBoolean UseFlatMode { get; set; }
        public DefaultableBoolean UseHotTracking { get; set; }
        public DefaultableBoolean UseOsThemes { get; set; }
        public bool WrapText { get; set; } = true;

        protected override bool ShowFocusCues
        {
            get { return ShowFocusRect && base.ShowFocusCues; }
        }
    }

    public class UltraLabel : Label
    {
        private Appearance m_appearance;
        private Size m_padding;

        public Appearance Appearance
        {
            get { return m_appearance; }
            set { m_appearance = value; if (value != null) value.ApplyTo(this); }
        }

        /// <summary>Horizontal and vertical padding, as the designer gives it.</summary>
        public new Size Padding
        {
            get { return m_padding; }
            set { m_padding = value; base.Padding = new Padding(value.Width, value.Height, value.Width, value.Height); }
        }
    }

    /// <summary>A panel whose child controls go in ClientArea, a panel filling it.</summary>
    public class UltraPanel : Panel
    {
        private Appearance m_appearance;

        public UltraPanel()
        {
            ClientArea = new Panel { Dock = DockStyle.Fill };
            Controls.Add(ClientArea);
        }

        public Panel ClientArea { get; private set; }

        public Appearance Appearance
        {
            get { return m_appearance; }
            set { m_appearance = value; if (value != null) value.ApplyTo(this); }
        }

        /// <summary>ClientArea fills the panel, so it is ClientArea that scrolls.</summary>
        public override bool AutoScroll
        {
            get { return ClientArea != null && ClientArea.AutoScroll; }
            set { if (ClientArea != null) ClientArea.AutoScroll = value; }
        }
    }
}
