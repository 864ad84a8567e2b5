// Stand-in for the Infragistics gauge types that 003's interfaces and delegates name; plain classes, nothing more is used.
using System;

namespace Infragistics.UltraGauge.Resources
{
    public class GaugeCollection { }
    public class GaugeEffectCollection { }
    public class GaugeAnnotationCollection { }
    public class Axis { }
    public class RenderLabelEventArgs : EventArgs { }
    public class MarkerEventArgs : EventArgs { }
    public class RangeEventArgs : EventArgs { }
    public class GaugeCollectionItemAddedEventArgs : EventArgs { }
    public class GaugePrimitiveMouseEventArgs : EventArgs { }
}
