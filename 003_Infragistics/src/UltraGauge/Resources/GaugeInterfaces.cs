/*
 * Defines what a gauge part can ask of its owning control: a redraw, the host site, bounds,
 * smoothing and text-rendering settings, the effect, gauge and annotation collections, design-mode
 * state, and two event callbacks. IHaveAxis separately lets a type hand out an Axis.
 */
using System;
using System.Drawing.Design;

namespace Infragistics.UltraGauge.Resources
{
	#region IGaugeComponent
	/// <summary>
	/// Interface used by primitives, effects and annotations to interact with their owner UltraGauge.
	/// </summary>
    public interface IGaugeComponent
    {
        #region Public Methods
        
        void Invalidate();
        
        #endregion
        
        System.ComponentModel.ISite Site { get; }
		System.Drawing.Rectangle Bounds { get; }
        string Version { get; }
		System.Drawing.Drawing2D.SmoothingMode SmoothingMode { get; }
		System.Drawing.Text.TextRenderingHint TextRenderingHint { get; }

        #region Gauges
        
		GaugeEffectCollection Effects { get; }
		GaugeCollection Gauges { get; }
		GaugeAnnotationCollection Annotations { get; }
        
        #endregion
        
        void OnRenderLabel(RenderLabelEventArgs e);
		bool DesignMode { get; }
        void OnMarkerValueChanged(MarkerEventArgs e);
    }
    #endregion IGaugeComponent

    /// <summary>
    /// This stands apart from IGaugeComponent, and nothing here ties one contract to the other.
    /// </summary>
    public interface IHaveAxis
	{
		Axis GetAxis();
	}
} // namespace Infragistics.UltraGauge.Resources
