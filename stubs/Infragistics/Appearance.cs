// Stand-in for the Infragistics WinForms controls: the Appearance object and the shared enums the forms set.
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win
{
    public class Appearance
    {
        public Color BackColor { get; set; }
        /// <summary>
        /// The disabled colours, the image alignments and the text alignment strings are only
        /// stored here and ApplyTo never uses them, whereas Infragistics draws the control with
        /// them.
        /// </summary>
        public Color BackColorDisabled { get; set; }
        public Color ForeColor { get; set; }
        public Color ForeColorDisabled { get; set; }
        public Cursor Cursor { get; set; }
        public FontData FontData { get; } = new FontData();
        public object Image { get; set; }
        public HAlign ImageHAlign { get; set; }
        public VAlign ImageVAlign { get; set; }
        public string TextHAlignAsString { get; set; }
        public string TextVAlignAsString { get; set; }

        /// <summary>Gives the control the colours, cursor, font and image that were set.</summary>
        internal void ApplyTo(Control c)
        {
            if (!BackColor.IsEmpty) c.BackColor = BackColor;
            if (!ForeColor.IsEmpty) c.ForeColor = ForeColor;
            if (Cursor != null) c.Cursor = Cursor;
            if (FontData.Name != null || FontData.SizeInPoints > 0)
                c.Font = new Font(FontData.Name ?? c.Font.Name, FontData.SizeInPoints > 0 ? FontData.SizeInPoints : c.Font.SizeInPoints);
            Image img = Image as Image;
            if (img != null && c is ButtonBase) ((ButtonBase)c).Image = img;
            if (img != null && c is Label) ((Label)c).Image = img;
        }
    }

    public class FontData
    {
        public string Name { get; set; }
        public float SizeInPoints { get; set; }
    }

    public enum DefaultableBoolean { Default, True, False }
    public enum HAlign { Default, Center }
    public enum VAlign { Default, Middle }
    public enum UIElementButtonStyle { Default, FlatBorderless }
    public enum UIElementBorderStyle { Default, None }
}

namespace Infragistics.Win.UltraWinScrollBar
{
    public enum ScrollBarDisplayStyle { Automatic, Never }
}
