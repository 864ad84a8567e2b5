using System;

namespace Infragistics.Win.UltraWinGauge
{
	/// <summary>
	/// Indicates the persistence location.
	/// </summary>
	public enum PersistenceMode
	{
		/// <summary>
		/// Indicates attributes of the control's tag element.
		/// </summary>
		Attribute = 0,
		/// <summary>
		/// Indicates inner elements of the control's tag element.
		/// </summary>
		InnerProperty = 1,
	}

	#region PresetType

	/// <summary>
	/// Indicates the type of preset. Not to be confused with PresetStyle. PresetStyle composes of one or more PresetTypes.
	/// </summary>
	[System.Flags]
	public enum PresetType
	{
		/// <summary>
		/// Indicates that the type of preset is appearance.
		/// </summary>
		Appearance = 1,
		/// <summary>
		/// Indicates that the type of preset is behavior.
		/// </summary>
		Behavior = 2,
		/// <summary>
		/// Indicates all types of presets.
		/// </summary>
		All = -1,
	}

	#endregion // PresetType

	#region ISupportPresetSerialization

	/// <summary>
	/// Indicates preset serialization filter.
	/// </summary>
	public interface ISupportPresetSerialization
	{
		/// <summary>
		/// Provides the serialization filter.
		/// </summary>
		System.Xml.XmlDocument FilterDocument { get; }
	}

	#endregion // ISupportPresetSerialization
}
