// Stand-in for the Infragistics WinForms controls: UltraDateTimeEditor over DateTimePicker, UltraFormattedTextEditor over TextBox.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using Infragistics.Win.UltraWinScrollBar;

namespace Infragistics.Win.UltraWinEditors
{
    public class UltraDateTimeEditor : DateTimePicker, ISupportInitialize
    {
        private string m_mask;

        /// <summary>A mask such as "{date} {time}": the picker shows the short date and time patterns in its place.</summary>
        public string MaskInput
        {
            get { return m_mask; }
            set
            {
                m_mask = value;
                DateTimeFormatInfo f = CultureInfo.CurrentCulture.DateTimeFormat;
                Format = DateTimePickerFormat.Custom;
                // Only {date} and {time} are replaced, to make the picker's display format,
                // whereas Infragistics uses the mask to guide typed input.
                CustomFormat = (value ?? "").Replace("{date}", f.ShortDatePattern).Replace("{time}", f.ShortTimePattern);
            }
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}

namespace Infragistics.Win.FormattedLinkLabel
{
    public class UltraFormattedTextEditor : TextBox
    {
        private Appearance m_appearance;
        private UIElementBorderStyle m_border;
        private Size m_padding;

        public Appearance Appearance
        {
            get { return m_appearance; }
            set { m_appearance = value; if (value != null) value.ApplyTo(this); }
        }

        public new UIElementBorderStyle BorderStyle
        {
            get { return m_border; }
            set { m_border = value; base.BorderStyle = value == UIElementBorderStyle.None ? System.Windows.Forms.BorderStyle.None : System.Windows.Forms.BorderStyle.Fixed3D; }
        }

        /// <summary>Horizontal and vertical padding, as the designer gives it.</summary>
        public new Size Padding
        {
            get { return m_padding; }
            set { m_padding = value; base.Padding = new Padding(value.Width, value.Height, value.Width, value.Height); }
        }

        /// <summary>The text shown; reads back as a string.</summary>
        public object Value
        {
            get { return Text; }
            // Markup in the value stays plain text here, while the Infragistics editor renders it
            // as formatted text.
            set { Text = Convert.ToString(value); }
        }

        public ScrollBarDisplayStyle ScrollBarDisplayStyle { get; set; }
        public bool ShowTitleToolTips { get; set; } = true;
        public bool UseAppStyling { get; set; } = true;
        public DefaultableBoolean UseFlatMode { get; set; }
        public DefaultableBoolean UseOsThemes { get; set; }
        public bool WrapText { get; set; } = true;
    }
}
