/*
 * Declares the enumerations that name gauge appearance and layout choices, from dial shape and
 * gradient style to image format, measurement unit and texture. Each one is int-backed with no
 * explicit values, so every member's number is its zero-based position in declaration order, and
 * inserting or reordering members renumbers every member after it.
 */
namespace Infragistics.UltraGauge.Resources
{
    #region DialShape
    /// <summary>
    /// Elliptical is 0 and Rectangular is 1, so a DialShape field that is never set reads as
    /// Elliptical.
    /// </summary>
    public enum DialShape : int
    { 
        Elliptical,		
        Rectangular		
    }
    #endregion DialShape

    #region Direction
    public enum Direction : int
    { 
        Left,			
        Right,			
        Upward,			
        Downward	
    }
    #endregion Direction

    #region Gradient
    /// <summary>
    /// There are nine members numbered 0 through 8, so Vertical is 0 and Elliptical is 8.
    /// </summary>
    public enum Gradient : int
    {
	    Vertical,
	    Horizontal,
	    BackwardDiagonal,
	    ForwardDiagonal,
	    HorizontalBump,
		VerticalBump,
		Circular,
		Rectangular,
	    Elliptical		
    }
    #endregion Gradient

    #region GaugeImageType
    public enum GaugeImageType : int
    {
        Png,
        Jpg,
        Bmp,
        Gif
    }
    #endregion GaugeImageType

    #region ImageFit
    public enum ImageFit : int
    {
        Tile,
        Stretch,
        Center
    }
    #endregion ImageFit

    #region LinearOrientation
    public enum LinearOrientation : int
    {
        Horizontal,
        Vertical
    }
    #endregion LinearOrientation

    #region LinearTickmarkZPosition
    public enum LinearTickmarkZPosition : int
    {
        AboveMarkers,
        BelowMarkers
    }
    #endregion LinearTickmarkZPosition

    #region Measure
    /// <summary>
    /// Pixels is 0, so a Measure field that is never set reads as Pixels rather than Percent.
    /// </summary>
    public enum Measure : int
    {
        Pixels,
        Percent
    }
    #endregion Measure

    #region RadialLabelOrientation
    public enum RadialLabelOrientation : int
    {
        Horizontal,
        Angular,
		Outward 
    }
    #endregion RadialLabelOrientation

    #region SegmentMode
    public enum SegmentMode : int
    {
        SevenSegment,
        FourteenSegment
    }
    #endregion SegmentMode

    #region Texture
    /// <summary>
    /// There are thirty-eight members, from Arrow at 0 to Wood at 37; the list is in alphabetical
    /// order, so adding a name in its sorted place shifts the value of every member after it.
    /// </summary>
    public enum Texture : int
    {
	    Arrow,
	    Bars,
	    Blocks,
	    Boxes,
        Button,
        Canvas,
	    Carpet,
        Circle,
        Cloud,
        Crackle,
        CrownJewels,
        DarkGrain,
        Diamonds,
        Eye,
        FabricA,
        FabricB,
        GrainA,
        GrainB,
        GrainC,
        Grate,
	    Horizontal,
	    LightGrain,
	    MetalCurtains,
        MoltenRock,
	    Needles,
        Nubs,
        PaperTowel,
        Rings,
        Speckle,
        Staples,
        TVStatic,
        TreeRoots,
        TwirlA,
        TwirlB,
        Vague,
	    Vertical,
	    Weave,
        Wood
    }
    #endregion Texture 
}
