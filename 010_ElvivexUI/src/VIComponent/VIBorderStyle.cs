/*
 * Enumerates border styles for VI components; None is listed first, so it is the enum's default
 * value of zero.
 */
using System.Windows.Forms;
using System.Drawing.Design;
using System.Drawing.Drawing2D;
using Infragistics.Win;

namespace Elvivex.UI.VIComponent
{
    public enum VIBorderStyle
    {
        None,
        Dashed,
        Dotted,
        Inset,
        Outset,
        Solid,
        Adjust,
        Bump,
        Etched,
        Flat,
        Raised,
        RaisedInner,
        RaisedOuter,
        Sunken,
        SunkenInner,
        SunkenOuter
    }
}
