using System;

namespace Infragistics.UltraGauge.Resources
{	
	#region GaugeCollectionItemAddedEventArgs Enumerations

	#region GaugeCollectionItemAddedEventHandler
	/// <summary>
	/// Delegate declaration to handle the GaugeCollectionItemAdded <c>Event</c>
	/// </summary>
	internal delegate void GaugeCollectionItemAddedEventHandler(object sender, GaugeCollectionItemAddedEventArgs e);
	#endregion

	#region GaugePrimitiveMouseEventHandler
	/// <summary>
	/// Event handler for primitive mouse events
	/// </summary>
	/// <param name="sender"></param>
	/// <param name="e"></param>
	public delegate void GaugePrimitiveMouseEventHandler(object sender, GaugePrimitiveMouseEventArgs e);
	#endregion GaugePrimitiveMouseEventHandler

	#region MarkerEventHandler
	/// <summary>
	/// Event handler for marker events
	/// </summary>
	/// <param name="sender"></param>
	/// <param name="e"></param>
	public delegate void MarkerEventHandler(object sender, MarkerEventArgs e);
	#endregion MarkerEventHandler

	#region RangeEventHandler
	/// <summary>
	/// Event handler for range events
	/// </summary>
	/// <param name="sender"></param>
	/// <param name="e"></param>
	public delegate void RangeEventHandler(object sender, RangeEventArgs e);
	#endregion RangeEventHandler

	#region RenderLabelEventHandler
	/// <summary>
	/// Event handler for render label events
	/// </summary>
	/// <param name="sender"></param>
	/// <param name="e"></param>
	public delegate void RenderLabelEventHandler(object sender, RenderLabelEventArgs e);
	#endregion RenderLabelEventHandler
	#endregion GaugeCollectionItemAddedEventArgs Enumerations
}
