// Stand-in for the Infragistics WinForms controls: UltraTabControl over TabControl (010 imports its namespace).
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinTabControl
{
    public class UltraTabControl : TabControl { }
}
