/*
 * Declares the handler signature for value-change events, carrying the sender and a decimal value.
 */
using System;
using System.Drawing.Design;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using Infragistics.Win;

namespace Elvivex.UI.VIComponent
{
    public delegate void ValueChangedHandler(Object sender, decimal value);
}
