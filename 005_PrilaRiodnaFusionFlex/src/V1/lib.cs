namespace PrilaRio.dnaFusion.Flex.V1
{
  using System;
  using System.Xml.Serialization;
  using System.ComponentModel;
  using System.Reflection;
  using PrilaRio.dnaFusion.Flex;
  using PrilaRio.dnaFusion.Flex.Common;


  /// <summary>
	/// The primary purpose of this structure is to define (in a compact binary way) 
	/// which of a possible eight holidays apply during a time schedule interval. Most
  /// importantly, the Flex Server software does not currently support time schedule intervals 
	/// that defined different holidays for different days of the week. 
  /// </summary>
  [Serializable]
  [System.Reflection.Obfuscation(Exclude=true)]
  [CookComputing.XmlRpc.XmlRpcMissingMapping(CookComputing.XmlRpc.MappingAction.Ignore)]
  public class DNAHolidayMask: PrilaRio.dnaFusion.Flex.Common.ComplexType
  {
		/// <summary>
		/// const fields are implicitly static and compiled into callers, so an assembly built
		/// against this one keeps the old value until it is rebuilt.
		/// </summary>
		[NonSerialized]
		public const string FlexVersion = "1.22";
		[NonSerialized]
		public const string FlexLibrary = "PrilaRio.dnaFusion.Flex.V1";
		/// <summary>
		/// The eight flags are exchanged as separate XML-RPC struct members named after the
		/// properties, so the property names are part of the wire format.
		/// </summary>
		bool __Holiday1;
		bool __Holiday2;
		bool __Holiday3;
		bool __Holiday4;
		bool __Holiday5;
		bool __Holiday6;
		bool __Holiday7;
		bool __Holiday8;
    /// <summary>
		/// When the Boolean value is false, the host ignores the associated holiday entry.
		/// When the value is true, however, the host applies the corresponding holiday entry 
		/// (not both a regular and an alternate holiday) during the time interval.
    /// </summary>
    public virtual bool Holiday1
    {
      // The getter returns the stored flag with no translation; false is the default when the
      // server omits the member, because missing members are ignored on read.
      get
      {
        return __Holiday1;
      }
      set
      {
        // The flag is only stored and announced when it actually changes, so assigning the same
        // value again raises no notification and cannot cause a listener loop.
        if (__Holiday1 != value) {
          __Holiday1 = value;
          // The notification fires after the field is updated, so a listener that reads Holiday1
          // sees the new value. The string must match the property name or bound listeners will
          // not refresh.
          TriggerPropertyChanged("Holiday1");
          return;
        }
      }
    }
    /// <summary>
		/// When the Boolean value is false, the host ignores the associated holiday entry.
		/// When the value is true, however, the host applies the corresponding holiday entry 
		/// (not both a regular and an alternate holiday) during the time interval.
    /// </summary>
    public virtual bool Holiday2
    {
      get
      {
        return __Holiday2;
      }
      set
      {
        // Same rule as Holiday1: an unchanged assignment is silent, and only a real change raises
        // the notification.
        if (__Holiday2 != value) {
          __Holiday2 = value;
          TriggerPropertyChanged("Holiday2");
          return;
        }
      }
    }
    /// <summary>
		/// When the Boolean value is false, the host ignores the associated holiday entry.
		/// When the value is true, however, the host applies the corresponding holiday entry 
		/// (not both a regular and an alternate holiday) during the time interval.
    /// </summary>
    public virtual bool Holiday3
    {
      get
      {
        return __Holiday3;
      }
      set
      {
        // Same rule as Holiday1: an unchanged assignment is silent, and only a real change raises
        // the notification.
        if (__Holiday3 != value) {
          __Holiday3 = value;
          TriggerPropertyChanged("Holiday3");
          return;
        }
      }
    }
    /// <summary>
		/// When the Boolean value is false, the host ignores the associated holiday entry.
		/// When the value is true, however, the host applies the corresponding holiday entry 
		/// (not both a regular and an alternate holiday) during the time interval.
    /// </summary>
    public virtual bool Holiday4
    {
      get
      {
        return __Holiday4;
      }
      set
      {
        // Same rule as Holiday1: an unchanged assignment is silent, and only a real change raises
        // the notification.
        if (__Holiday4 != value) {
          __Holiday4 = value;
          TriggerPropertyChanged("Holiday4");
          return;
        }
      }
    }
    /// <summary>
		/// When the Boolean value is false, the host ignores the associated holiday entry.
		/// When the value is true, however, the host applies the corresponding holiday entry 
		/// (not both a regular and an alternate holiday) during the time interval.
    /// </summary>
    public virtual bool Holiday5
    {
      get
      {
        return __Holiday5;
      }
      set
      {
        // Same rule as Holiday1: an unchanged assignment is silent, and only a real change raises
        // the notification.
        if (__Holiday5 != value) {
          __Holiday5 = value;
          TriggerPropertyChanged("Holiday5");
          return;
        }
      }
    }
    /// <summary>
		/// When the Boolean value is false, the host ignores the associated holiday entry.
		/// When the value is true, however, the host applies the corresponding holiday entry 
		/// (not both a regular and an alternate holiday) during the time interval.
    /// </summary>
    public virtual bool Holiday6
    {
      get
      {
        return __Holiday6;
      }
      set
      {
        // Same rule as Holiday1: an unchanged assignment is silent, and only a real change raises
        // the notification.
        if (__Holiday6 != value) {
          __Holiday6 = value;
          TriggerPropertyChanged("Holiday6");
          return;
        }
      }
    }
    /// <summary>
		/// When the Boolean value is false, the host ignores the associated holiday entry.
		/// When the value is true, however, the host applies the corresponding holiday entry 
		/// (not both a regular and an alternate holiday) during the time interval.
    /// </summary>
    public virtual bool Holiday7
    {
      get
      {
        return __Holiday7;
      }
      set
      {
        // Same rule as Holiday1: an unchanged assignment is silent, and only a real change raises
        // the notification.
        if (__Holiday7 != value) {
          __Holiday7 = value;
          TriggerPropertyChanged("Holiday7");
          return;
        }
      }
    }
    /// <summary>
		/// When the Boolean value is false, the host ignores the associated holiday entry.
		/// When the value is true, however, the host applies the corresponding holiday entry 
		/// (not both a regular and an alternate holiday) during the time interval.
    /// </summary>
    public virtual bool Holiday8
    {
      get
      {
        return __Holiday8;
      }
      set
      {
        // Same rule as Holiday1: an unchanged assignment is silent, and only a real change raises
        // the notification.
        if (__Holiday8 != value) {
          __Holiday8 = value;
          TriggerPropertyChanged("Holiday8");
          return;
        }
      }
    }
    /// <summary>Initialize the structure</summary>
    public DNAHolidayMask()
		{
		}
	}

  /// <summary>
	/// The time schedule fields of the configuration object <see cref="DNAHardware"/> hold the data for the time schedules used by the host. The host may have a maximum of 64 time schedule sets. Each set consists of four time schedules (one for each mode) for a total of 256 time schedules possible per host. The factory default time schedule set (number one out of 64) has the following characteristics: 
  ///
  /// Schedule 1. Always on mode. Covers the entire week (24 hours a day, seven days a week). 
  /// Schedule 2. Always used in modes other than always on. No interval for any day. 
  /// Schedule 3. Card-only mode. A range of one minute beginning and ending at midnight. Interval applies Mondays through Friday. 
  /// Schedule 4. Always used in modes other than always on. No interval for any day. 
  ///
  /// All of the schedules refer to Holiday 1. As such, each schedule has an interval that causes the schedule to be in effect on the first of each month, regardless of the day of the week. No other interval defined for any day of the week overrides this interval.
  /// </summary>
  [Serializable]
  [System.Reflection.Obfuscation(Exclude=true)]
  [CookComputing.XmlRpc.XmlRpcMissingMapping(CookComputing.XmlRpc.MappingAction.Ignore)]
  public class DNATimeSchedule: DNAHardware
  {
		/// <summary>
		/// Duplicated in every record type, so a subclass's constant hides the base one when
		/// accessed through the derived type name.
		/// </summary>
		[NonSerialized]
		public const string FlexVersion = "1.22";
		[NonSerialized]
		public const string FlexLibrary = "PrilaRio.dnaFusion.Flex.V1";
		/// <summary>
		/// All ints default to 0 until set or received. Because missing members are ignored when
		/// reading a server struct, a field absent from the reply stays 0 rather than raising an
		/// error.
		/// </summary>
		int __Controller;
		string __Description;
		int __HostMacro;
		/// <summary>
		/// Null by default. Because the property is marked to error on null, a new schedule must
		/// have this array assigned before it is sent, or serialization fails.
		/// </summary>
		DNATimeInterval[] __Intervals;
		int __RightsMask;
		int __Site;
		int __ThreatManager;
		int __TimeSchedule;
		/// <summary>
		/// Starts at the enum's zero value until assigned or received.
		/// </summary>
		DNATimeScheduleMode __TimeScheduleMode;
		int __TimeScheduleSet;
    /// <summary>
	  /// ID number of the Bosch access control panel. The configuration object time schedule mode is set to Card Only Mode (1). 
    /// </summary>
    public virtual int Controller
    {
      get
      {
        return __Controller;
      }
      set
      {
        // Equal values are ignored, so re-reading the same record from the server does not mark it
        // as changed for listeners.
        if (__Controller != value) {
          __Controller = value;
          TriggerPropertyChanged("Controller");
          return;
        }
      }
    }
    /// <summary>
    /// String description of the time schedule.
    /// </summary>
    public virtual string Description
    {
      get
      {
        return __Description;
      }
      set
      {
        // String inequality here compares contents, not references, so assigning an equal string
        // built elsewhere raises no notification. A change between null and empty does raise one.
        if (__Description != value) {
          __Description = value;
          TriggerPropertyChanged("Description");
          return;
        }
      }
    }
    /// <summary>
    /// ID number of the host macro.
    /// </summary>
    public virtual int HostMacro
    {
      get
      {
        return __HostMacro;
      }
      set
      {
        // The same change-only rule applies to every int property in this class.
        if (__HostMacro != value) {
          __HostMacro = value;
          TriggerPropertyChanged("HostMacro");
          return;
        }
      }
    }
    /// <summary>
    /// Array of eight time schedule intervals. Each schedule can have up to eight time intervals, addressable by means of an index (0-7 specifying the interval sequence number from smallest to largest) according to the six different day types (regular, Monday, Tuesday, Wednesday, Thursday, Friday, Saturday, Sunday, Holiday One through Four, Alternate Holiday One or Alternate Holiday 2, or Branch Key Card). Each schedule therefore can have a total of 64 possible interval entries. The starting time of one interval must be greater than the ending time of the next smaller interval. The smallest start time is 12 midnight, and the largest end time is 12 midnight.
    /// </summary>
    [CookComputing.XmlRpc.XmlRpcNullMapping(CookComputing.XmlRpc.NullMappingAction.Error)]
    public virtual DNATimeInterval[] Intervals
    {
      // The getter hands out the stored array itself, so callers that change elements are changing
      // this record's intervals directly.
      get
      {
        return __Intervals;
      }
      set
      {
        // This compares array references, not contents. Editing an element in place, or assigning
        // a different array with identical contents, behaves differently: the first raises
        // nothing, the second always raises a notification. Assign a new array to make a change
        // visible to listeners.
        if (__Intervals != value) {
          __Intervals = value;
          TriggerPropertyChanged("Intervals");
          // Listeners get only the property name, not which interval changed, so they must re-read
          // the whole array.
          return;
        }
      }
    }
    /// <summary>
    /// Site rights settings.
    /// </summary>
    public virtual int RightsMask
    {
      get
      {
        return __RightsMask;
      }
      set
      {
        // Compared as a plain int, so any bit change in the mask, even a single one, counts as a
        // change.
        if (__RightsMask != value) {
          __RightsMask = value;
          TriggerPropertyChanged("RightsMask");
          return;
        }
      }
    }
    /// <summary>
    /// The ID number of the site to which a configuration object hardware record applies. This value must be present and valid before writing the configuration object to the host. 
    /// </summary>
    public virtual int Site
    {
      get
      {
        return __Site;
      }
      set
      {
        // Site is checked here only for change, not validity. A value of 0 is stored and sent as
        // is.
        if (__Site != value) {
          __Site = value;
          TriggerPropertyChanged("Site");
          return;
        }
      }
    }
    /// <summary>
    /// Not used.
    /// </summary>
    public virtual int ThreatManager
    {
      get
      {
        return __ThreatManager;
      }
      set
      {
        if (__ThreatManager != value) {
          __ThreatManager = value;
          TriggerPropertyChanged("ThreatManager");
          return;
        }
      }
    }
    /// <summary>
	  /// The ID number of the time schedule. The configuration object record number within the set of the fixed number of time schedules, assigned by the host. 
    /// </summary>
    public virtual int TimeSchedule
    {
      get
      {
        return __TimeSchedule;
      }
      set
      {
        // The client can overwrite the number the host assigned; nothing here prevents or checks
        // that.
        if (__TimeSchedule != value) {
          __TimeSchedule = value;
          TriggerPropertyChanged("TimeSchedule");
          return;
        }
      }
    }
    /// <summary>
	  /// Indicates which of four possible modes this schedule applies to, encoded as one of the following constants: 
    /// <table width="75%">
    /// 	<tr>
    /// 		<td width="21%">
    /// 					<p><b>Mode</b></p></td>
    /// 		<td width="21%">
    /// 					<b>Enumeration Value</b></td>
    /// 		<td width="41%">
    /// 					<b>Mode Description</b></td>
    /// 	</tr>
    /// 	<tr>
    /// 		<td width="21%">
    /// 					<p>Always On</p>
    /// 		</td><td width="21%">
    /// 					<p>0</p>
    /// 		</td><td width="41%">
    /// 					<p>Doors always open.</p>
    /// 		</td>
    /// 	</tr>
    /// 	<tr>
    /// 		<td width="21%">
    /// 					<p>Card Only</p>
    /// 		</td><td width="21%">
    /// 					<p>1</p>
    /// 		</td><td width="41%">
    /// 					<p>Doors normally closed; card readers active.</p>
    /// 		</td>
    /// 	</tr>
    /// 	<tr>
    /// 		<td width="21%">
    /// 					<p>PIN Required</p>
    /// 		</td><td width="21%">
    /// 					<p>2</p>
    /// 		</td><td width="41%">
    /// 					<p>Card readers require PIN entry instead of normal card insertion. </p>
    /// 		</td>
    /// 	</tr>
    /// 	<tr>
    /// 		<td width="21%">
    /// 					<p>Card and PIN</p>
    /// 		</td><td width="21%">
    /// 					<p>3</p>
    /// 		</td><td width="41%">
    /// 					<p>Card readers require PIN entry in addition to inserting card. </p>
    /// 		</td>
    /// 	</tr>
    /// </table>
    /// </summary>
    [CookComputing.XmlRpc.XmlRpcEnumMapping(CookComputing.XmlRpc.EnumMapping.String)]
    public virtual DNATimeScheduleMode TimeScheduleMode
    {
      // The attribute on this property sends the mode as the enum member name, not its number, so
      // renaming an enum member changes what the server receives.
      get
      {
        return __TimeScheduleMode;
      }
      set
      {
        // Enum values are compared numerically, so a cast from an undefined number is stored and
        // announced like any other.
        if (__TimeScheduleMode != value) {
          __TimeScheduleMode = value;
          TriggerPropertyChanged("TimeScheduleMode");
          return;
        }
      }
    }
    /// <summary>
    /// The ID number of the time schedule set to which this schedule belongs.
    /// </summary>
    public virtual int TimeScheduleSet
    {
      get
      {
        return __TimeScheduleSet;
      }
      set
      {
        // Same change-only rule: equal values are silent.
        if (__TimeScheduleSet != value) {
          __TimeScheduleSet = value;
          TriggerPropertyChanged("TimeScheduleSet");
          return;
        }
      }
    }
    /// <summary>Initialize the structure</summary>
    public DNATimeSchedule()
		{
		}
	}

  /// <summary>
	/// While not directly represented as a configuration object, when instantiated, the data is stored as part of <see cref="DNAHardware"/> and holds information about communication channels between sites. Channels represent devices, whether serial or dial­up. Bosch hosts have one channel for dialup communication with the next higher site in a multitier system, and one channel for dialup communication with the next lower site in a multitier system. Some providers may use these settings to configure GSL with COM port settings in calls to connect with a Bosch unit. 
  /// </summary>
  [Serializable]
  [System.Reflection.Obfuscation(Exclude=true)]
  [CookComputing.XmlRpc.XmlRpcMissingMapping(CookComputing.XmlRpc.MappingAction.Ignore)]
  public class DNAChannel: DNAHardware
  {
		/// <summary>
		/// Same constant pair as the other record types; the values must agree across them to
		/// describe one library.
		/// </summary>
		[NonSerialized]
		public const string FlexVersion = "1.22";
		[NonSerialized]
		public const string FlexLibrary = "PrilaRio.dnaFusion.Flex.V1";
		/// <summary>
		/// Ints default to 0, which is also what members missing from a server reply leave behind.
		/// </summary>
		int __BaudRate;
		int __Channel;
		int __ChannelID;
		/// <summary>
		/// Sent by member name because of the string enum mapping, so the enum member names must
		/// match what the server expects.
		/// </summary>
		DNAChannelTypes __ChannelType;
		int __COMPort;
		string __Description;
		/// <summary>
		/// Both string fields start as null until assigned or received.
		/// </summary>
		string __ModemName;
		int __RightsMask;
		int __RTSControl;
		int __Site;
		int __TCPIPRetry;
		int __TimeOut;
    /// <summary>
    /// Baud rate of the COM port.
    /// </summary>
    public virtual int BaudRate
    {
      get
      {
        return __BaudRate;
      }
      set
      {
        // Stored as given; no check that the rate is one a port supports.
        if (__BaudRate != value) {
          __BaudRate = value;
          TriggerPropertyChanged("BaudRate");
          return;
        }
      }
    }
    /// <summary>
    /// COM port channel number (0-255).
    /// </summary>
    public virtual int Channel
    {
      get
      {
        return __Channel;
      }
      set
      {
        // The documented range 0 to 255 is not enforced here; any int is stored and announced.
        if (__Channel != value) {
          __Channel = value;
          TriggerPropertyChanged("Channel");
          return;
        }
      }
    }
    /// <summary>
    /// The ID value assigned to the channel by the providing host. Indicates which channel is being represented by the instantiated hardware configuration object. If 0 is returned, the object represents the Receive/Transmit channel. If 1 is returned, the object represents the dial­out channel. 
    /// </summary>
    public virtual int ChannelID
    {
      get
      {
        return __ChannelID;
      }
      set
      {
        // Only a real change raises the notification, so reloading the same channel is silent.
        if (__ChannelID != value) {
          __ChannelID = value;
          TriggerPropertyChanged("ChannelID");
          return;
        }
      }
    }
    /// <summary>
    /// The network type of the channel, encoded as one of the following constants:
    /// <table width="75%">
    /// 	<tr>
    /// 		<td width="23%">
    /// 					<p><b>Channel Type</b></p></td>
    /// 		<td width="14%">
    /// 					<b>Enumeration Value</b></td>
    /// 		<td width="53%">
    /// 					<b>Channel Description</b></td>
    /// 	</tr>
    /// 	<tr>
    /// 		<td width="23%">
    /// 					<p>Direct COM</p>
    /// 		</td><td width="14%">
    /// 					<p>1</p>
    /// 		</td><td width="53%">
    /// 					<p>This channel is a standard serial communications port using a limited number of baud rates at relatively short distances. </p>
    /// 		</td>
    /// 	</tr>
    /// 	<tr>
    /// 		<td width="23%">
    /// 					<p>Modem</p>
    /// 		</td><td width="14%">
    /// 					<p>2</p>
    /// 		</td><td width="53%">
    /// 					<p>This channel is a direct or networked dial­up connection that can use many different baud rates at considerable distances. </p>
    /// 		</td>
    /// 	</tr>
    /// 	<tr>
    /// 		<td width="23%">
    /// 					<p>Network</p>
    /// 		</td><td width="14%">
    /// 					<p>3</p>
    /// 		</td><td width="53%">
    /// 					<p>This channel is a networked connection that can use many different baud rates at great distances. Configure the COM port to send data through a wide area network.</p>
    /// 		</td>
    /// 	</tr>
    /// 	<tr>
    /// 		<td width="23%">
    /// 					<p>Network security. </p>
    /// 		</td><td width="14%">
    /// 					<p>4</p>
    /// 		</td><td width="53%">
    /// 					<p>Secured communication over the network channel.</p>
    /// 		</td>
    /// 	</tr>
    /// 	<tr>
    /// 		<td width="23%">
    /// 					<p>JJL_Network</p>
    /// 		</td><td width="14%">
    /// 					<p>5</p>
    /// 		</td><td width="53%">
    /// 					<p>This channel uses the same drivers as a network channel, only monitors the serial port,. </p>
    /// 		</td>
    /// 	</tr>
    /// </table>
    /// </summary>
    [CookComputing.XmlRpc.XmlRpcEnumMapping(CookComputing.XmlRpc.EnumMapping.String)]
    public virtual DNAChannelTypes ChannelType
    {
      // Because of the string enum mapping, the name of the member is on the wire, not the number
      // shown in the table above.
      get
      {
        return __ChannelType;
      }
      set
      {
        // Compared numerically, so an undefined enum value passes through unchecked.
        if (__ChannelType != value) {
          __ChannelType = value;
          TriggerPropertyChanged("ChannelType");
          return;
        }
      }
    }
    /// <summary>
    /// COM port number.
    /// </summary>
    public virtual int COMPort
    {
      get
      {
        return __COMPort;
      }
      set
      {
        // No range check; whatever int is assigned is kept.
        if (__COMPort != value) {
          __COMPort = value;
          TriggerPropertyChanged("COMPort");
          return;
        }
      }
    }
    /// <summary>
    /// Additional string description of the channel.
    /// </summary>
    public virtual string Description
    {
      get
      {
        return __Description;
      }
      set
      {
        // Content comparison for strings: equal text is silent, and a change between null and
        // empty raises a notification.
        if (__Description != value) {
          __Description = value;
          TriggerPropertyChanged("Description");
          return;
        }
      }
    }
    /// <summary>
    /// Name of the modem. 
    /// </summary>
    public virtual string ModemName
    {
      get
      {
        return __ModemName;
      }
      set
      {
        // Same string rule as Description.
        if (__ModemName != value) {
          __ModemName = value;
          TriggerPropertyChanged("ModemName");
          return;
        }
      }
    }
    /// <summary>
    /// Not used.
    /// </summary>
    public virtual int RightsMask
    {
      get
      {
        return __RightsMask;
      }
      set
      {
        // Stored and announced on change even though the summary says it is unused, so listeners
        // may still react to it.
        if (__RightsMask != value) {
          __RightsMask = value;
          TriggerPropertyChanged("RightsMask");
          return;
        }
      }
    }
    /// <summary>
    /// Not used.
    /// </summary>
    public virtual int RTSControl
    {
      get
      {
        return __RTSControl;
      }
      set
      {
        if (__RTSControl != value) {
          __RTSControl = value;
          TriggerPropertyChanged("RTSControl");
          return;
        }
      }
    }
    /// <summary>
    /// The ID number of the site to which a configuration object hardware record applies. This value must be present and valid before writing the configuration object to the host. 
    /// </summary>
    public virtual int Site
    {
      get
      {
        return __Site;
      }
      set
      {
        // Not validated here; a missing site stays 0 until assigned.
        if (__Site != value) {
          __Site = value;
          TriggerPropertyChanged("Site");
          return;
        }
      }
    }
    /// <summary>
    /// Not used.
    /// </summary>
    public virtual int TCPIPRetry
    {
      get
      {
        return __TCPIPRetry;
      }
      set
      {
        if (__TCPIPRetry != value) {
          __TCPIPRetry = value;
          TriggerPropertyChanged("TCPIPRetry");
          return;
        }
      }
    }
    /// <summary>
    /// Not used.
    /// </summary>
    public virtual int TimeOut
    {
      get
      {
        return __TimeOut;
      }
      set
      {
        if (__TimeOut != value) {
          __TimeOut = value;
          TriggerPropertyChanged("TimeOut");
          return;
        }
      }
    }
    /// <summary>Initialize the structure</summary>
    public DNAChannel()
		{
		}
	}

  /// <summary>
	/// Holidays are defined in a special manner in the host to accommodate holidays that occur on arbitrary dates and holidays that occur on a day of the week during a certain period of time. For example, an arbitrary date for a particular holiday could be July 4th. A period-specific holiday could be Thanksgiving, the fourth Thursday in November (or the last Thursday in November). Because holidays can have any date, you must specify the full year, month, and day for the holiday, as follows: 
  /// <table>
  /// 	<tr>
  /// 		<td width="84"><b>Field</b></td><td width="59"><b>Bits</b></td><td width="357"><b>Description</b></td>
  /// 	</tr>
  /// 	<tr>
  /// 		<td width="84">year</td><td width="59">8</td><td width="357">Years since 1900. Range is 0 through 255. </td>
  /// 	</tr>
  /// 	<tr>
  /// 		<td width="84">month</td><td width="59">4</td><td width="357">Month. Range is 0 through 11.</td>
  /// 	</tr>
  /// 	<tr>
  /// 		<td width="84">day</td><td width="59">5</td><td width="357">Day of the month. Range is 1 through 31. </td>
  /// 	</tr>
  /// 	<tr>
  /// 		<td width="84">Padding</td><td width="59">3</td><td width="357">Unused.</td>
  /// 	</tr>
  /// </table>
  /// <p>In addition, holidays may also have a flag indicating whether the holiday occurs on a set date, or occurs on the nth day of the week, either within a month, starting on the nth day of a month, or ending on the last day of a month. This flag is known as the recurrence control flag. The mode is shown below, along with its corresponding value: </p>
  /// <table width="75%">
  /// 	<tr>
  /// 		<td width="23%">
  /// 					<p><b>Recurrence Value</b></p></td>
  /// 		<td width="14%">
  /// 					<b>Enumeration Value</b></td>
  /// 		<td width="53%">
  /// 					<b>Recurrence Flag Description </b></td>
  /// 	</tr>
  /// 	<tr>
  /// 		<td width="23%">
  /// 					<p>None</p>
  /// 		</td><td width="14%">
  /// 					<p>0</p>
  /// 		</td><td width="53%">
  /// 					<p>The day specified by the date is the only day the holiday occurs. </p>
  /// 		</td>
  /// 	</tr>
  /// 	<tr>
  /// 		<td width="23%">
  /// 					<p>Only on</p>
  /// 		</td><td width="14%">
  /// 					<p>1</p>
  /// 		</td><td width="53%">
  /// 					<p>The specified day must occur on the date.</p>
  /// 		</td>
  /// 	</tr>
  /// 	<tr>
  /// 		<td width="23%">
  /// 					<p>On or after</p>
  /// 		</td><td width="14%">
  /// 					<p>2</p>
  /// 		</td><td width="53%">
  /// 					<p>The specified day must occur on or after the date.</p>
  /// 		</td>
  /// 	</tr>
  /// 	<tr>
  /// 		<td width="23%">
  /// 					<p>On or before</p>
  /// 		</td><td width="14%">
  /// 					<p>3</p>
  /// 		</td><td width="53%">
  /// 					<p>The specified day must occur on or before the date.</p>
  /// 		</td>
  /// 	</tr>
  /// </table>
  /// </summary>
  [Serializable]
  [System.Reflection.Obfuscation(Exclude=true)]
  [CookComputing.XmlRpc.XmlRpcMissingMapping(CookComputing.XmlRpc.MappingAction.Ignore)]
  public class DNAHoliday: BaseDnaStruct
  {
		[NonSerialized]
		public const string FlexVersion = "1.22";
		[NonSerialized]
		public const string FlexLibrary = "PrilaRio.dnaFusion.Flex.V1";
		/// <summary>
		/// This type derives from BaseDnaStruct rather than DNAHardware, so it carries none of the
		/// hardware base members.
		/// </summary>
		int __HolidayID;
		/// <summary>
		/// Defaults to DateTime.MinValue until set or received.
		/// </summary>
		DateTime __HolidayDate;
		string __Description;
		int __Duration;
		/// <summary>
		/// Defaults to false, so a newly built holiday is not active until Enabled is set.
		/// </summary>
		bool __Enabled;
		/// <summary>
		/// A plain int rather than an enum, so any value is accepted and sent as a number, not a
		/// name.
		/// </summary>
		int __Recurrance;
    /// <summary>
	  /// The ID number of the holiday. An integer ranging from 1 to 8 identifying one of the eight possible holiday dates. Each holiday record has a name, a date, and other information. A host can have regular holidays, alternate holidays, or both. 
    /// </summary>
    public virtual int HolidayID
    {
      get
      {
        return __HolidayID;
      }
      set
      {
        // The documented range 1 to 8 is not enforced; 0 and out-of-range values are stored.
        if (__HolidayID != value) {
          __HolidayID = value;
          TriggerPropertyChanged("HolidayID");
          return;
        }
      }
    }
    /// <summary>
    /// Date of the holiday.
    /// </summary>
    public virtual DateTime HolidayDate
    {
      get
      {
        return __HolidayDate;
      }
      set
      {
        // DateTime equality compares ticks only, so two dates that differ only in Kind (local,
        // UTC, unspecified) count as equal and raise no notification.
        if (__HolidayDate != value) {
          __HolidayDate = value;
          TriggerPropertyChanged("HolidayDate");
          return;
        }
      }
    }
    /// <summary>
    /// String description of the holiday.
    /// </summary>
    public virtual string Description
    {
      get
      {
        return __Description;
      }
      set
      {
        if (__Description != value) {
          __Description = value;
          TriggerPropertyChanged("Description");
          return;
        }
      }
    }
    /// <summary>
    /// Duration of holiday in minutes.
    /// </summary>
    public virtual int Duration
    {
      get
      {
        return __Duration;
      }
      set
      {
        // The value is counted in minutes. For example, a one-day holiday is 1440. Negative values
        // are not rejected.
        if (__Duration != value) {
          __Duration = value;
          TriggerPropertyChanged("Duration");
          return;
        }
      }
    }
    /// <summary>
    /// A Boolean value indicating whether this holiday instance is currently active (true) or inactive (false).
    /// </summary>
    public virtual bool Enabled
    {
      get
      {
        return __Enabled;
      }
      set
      {
        // Only an actual flip between true and false raises the notification.
        if (__Enabled != value) {
          __Enabled = value;
          TriggerPropertyChanged("Enabled");
          return;
        }
      }
    }
    /// <summary>
    /// The control flag used to determine the recurrence pattern of the configured holiday. A holiday may be determined to occur on a set date, or occur on the nth day of the week, either within a month, starting on the nth day of a month, or ending on the last day of a month. 
    /// </summary>
    public virtual int Recurrance
    {
      get
      {
        return __Recurrance;
      }
      set
      {
        // Compared as an int. For example, going from 0 to 2 raises the notification and a
        // repeated 2 does not.
        if (__Recurrance != value) {
          __Recurrance = value;
          TriggerPropertyChanged("Recurrance");
          return;
        }
      }
    }
    /// <summary>Initialize the structure</summary>
    public DNAHoliday()
		{
		}
	}

  /// <summary>
	/// This configuration object is a representation of site connection data passed down through the host hardware API. Sites in older Bosch systems were defined on Bosch Access Control Panels (BACP). Each site had a record containing the encrypted site password, connection parameters, and other related data stored in battery backup RAM. The hosts communicated with down-the-line sites by dialing the sites via modem connection. The connection parameters were the phone number, how many times to retry, and the retry interval. 
	/// 
	/// Most newer Bosch hosts use direct connections (via LAN or WAN) between panels; they do not dial out or need a password. No longer used in this way, bosch sites now contain information as to how to communicate with the other panels at the other sites, how you access the panel, and what connection parameters to use. This information is managed by OpenAccess and is never stored on the panel. 
  /// </summary>
  [Serializable]
  [System.Reflection.Obfuscation(Exclude=true)]
  [CookComputing.XmlRpc.XmlRpcMissingMapping(CookComputing.XmlRpc.MappingAction.Ignore)]
  public class DNASite: DNAHardware
  {
		[NonSerialized]
		public const string FlexVersion = "1.22";
		[NonSerialized]
		public const string FlexLibrary = "PrilaRio.dnaFusion.Flex.V1";
		/// <summary>
		/// Ints default to 0, and strings to null. The default descriptive text mentioned in the
		/// summaries is not applied by this class.
		/// </summary>
		int __Site;
		string __Name;
		string __Description;
		string __Location;
		int __Port;
		/// <summary>
		/// Sent by enum member name under the string mapping, like the other enum properties.
		/// </summary>
		DNASiteConnectionType __ConnectType;
		int __RightsMask;
		int __LocalPort;
		int __Station;
		/// <summary>
		/// Defaults to false, so a newly built site record is enabled unless Disabled is set.
		/// </summary>
		bool __Disabled;
    /// <summary>
    /// The ID number of the site to which the configuration object hardware record applies. This value must be present and valid before writing the host object to the host. 
    /// </summary>
    public virtual int Site
    {
      get
      {
        return __Site;
      }
      set
      {
        // Site is the record's identity, and changing it raises the notification like any other
        // field.
        if (__Site != value) {
          __Site = value;
          TriggerPropertyChanged("Site");
          return;
        }
      }
    }
    /// <summary>
    /// The name assigned to the site. If this is an actual computer, then it will be the name that is known by other computers. Therefore, all site names must be unique names. 
    /// </summary>
    public virtual string Name
    {
      get
      {
        return __Name;
      }
      set
      {
        // Uniqueness of site names is not checked here.
        if (__Name != value) {
          __Name = value;
          TriggerPropertyChanged("Name");
          return;
        }
      }
    }
    /// <summary>
    /// A string description of the site to be instantiated. The default is "Received Site Pushed Down."
    /// </summary>
    public virtual string Description
    {
      get
      {
        return __Description;
      }
      set
      {
        if (__Description != value) {
          __Description = value;
          TriggerPropertyChanged("Description");
          return;
        }
      }
    }
    /// <summary>
    /// The geographical location of the site. The default is "Received Site Pushed Down." 
    /// </summary>
    public virtual string Location
    {
      get
      {
        return __Location;
      }
      set
      {
        if (__Location != value) {
          __Location = value;
          TriggerPropertyChanged("Location");
          return;
        }
      }
    }
    /// <summary>
    /// If the NetworkIP is used for the connect port. If it is, the NetworkIP represents the hostname in the connection and the NetworkPort poses as the port for the connection. NetworkIPs must be within 256.256.256.256 and NetworkPorts must be between 0 and 65536.
    /// </summary>
    public virtual int Port
    {
      get
      {
        return __Port;
      }
      set
      {
        // The documented port range is not enforced; any int, including negatives, is stored.
        if (__Port != value) {
          __Port = value;
          TriggerPropertyChanged("Port");
          return;
        }
      }
    }
    /// <summary>
    /// The way in which a site's connection parameters should be viewed by FlexWeb, encoded as one of the following constants. 
    /// <table>
    /// 	<tr>
    /// 		<td width="51%" style="BORDER-TOP-STYLE: none"><p><b>ConnectParametersMode Type</b></p></td>
    /// 		<td width="19%" style="BORDER-TOP-STYLE: none">
    /// 					<p><b>Constant</b></p></td>
    /// 		<td width="21%" style="BORDER-TOP-STYLE: none">
    /// 					<p><b>Value</b></p></td>
    /// 	</tr>
    /// 	<tr>
    /// 		<td width="51%">
    /// 					<p>Direct attachment (serial port)</p>
    /// 		</td><td width="19%">
    /// 					<p>Direct_Attachment</p>
    /// 		</td><td width="21%">
    /// 					<p>0</p>
    /// 		</td>
    /// 	</tr>
    /// 	<tr>
    /// 		<td width="51%">
    /// 					<p>Dial-out</p>
    /// 		</td><td width="19%">
    /// 					<p>Dialout</p>
    /// 		</td><td width="21%">
    /// 					<p>1</p>
    /// 		</td>
    /// 	</tr>
    /// 	<tr>
    /// 		<td width="51%">
    /// 					<p>Direct through network </p>
    /// 		</td><td width="19%">
    /// 					<p>Direct_Through_Network</p>
    /// 		</td><td width="21%">
    /// 					<p>2</p>
    /// 		</td>
    /// 	</tr>
    /// </table>
    /// </summary>
    [CookComputing.XmlRpc.XmlRpcEnumMapping(CookComputing.XmlRpc.EnumMapping.String)]
    public virtual DNASiteConnectionType ConnectType
    {
      get
      {
        return __ConnectType;
      }
      set
      {
        // Numeric comparison, so an undefined enum value passes through unchecked.
        if (__ConnectType != value) {
          __ConnectType = value;
          TriggerPropertyChanged("ConnectType");
          return;
        }
      }
    }
    /// <summary>
    /// The rights mask for the site.
    /// </summary>
    public virtual int RightsMask
    {
      get
      {
        return __RightsMask;
      }
      set
      {
        if (__RightsMask != value) {
          __RightsMask = value;
          TriggerPropertyChanged("RightsMask");
          return;
        }
      }
    }
    /// <summary>
    /// The port number through which the host is contacted by this site. If 0 is returned, the object represents the Receive/Transmit channel. If 1 is returned, the object represents the dial­out channel. 
    /// </summary>
    public virtual int LocalPort
    {
      get
      {
        return __LocalPort;
      }
      set
      {
        if (__LocalPort != value) {
          __LocalPort = value;
          TriggerPropertyChanged("LocalPort");
          return;
        }
      }
    }
    /// <summary>
    /// ID of the station to associate with this site.
    /// </summary>
    public virtual int Station
    {
      get
      {
        return __Station;
      }
      set
      {
        if (__Station != value) {
          __Station = value;
          TriggerPropertyChanged("Station");
          return;
        }
      }
    }
    /// <summary>
    /// Boolean value that, when false (0), indicates that you want the site to function. When the value is true (1), site functioning is inactivated, and data is not sent to any host on this site, and vice versa. DNA server now checks for this flag before attempting to transmit data to a site as well as shutting down a listener, if present and running.
    /// </summary>
    public virtual bool Disabled
    {
      get
      {
        return __Disabled;
      }
      set
      {
        // Only a real change between true and false is announced.
        if (__Disabled != value) {
          __Disabled = value;
          TriggerPropertyChanged("Disabled");
          return;
        }
      }
    }
    /// <summary>Initialize the structure</summary>
    public DNASite()
		{
		}
	}

  /// <summary>
	/// Defines a physical device, running FlexServer software, on the network. Host hardware objects support information about the hardware location, connection status, and other settings.
  /// </summary>
  [Serializable]
  [System.Reflection.Obfuscation(Exclude=true)]
  [CookComputing.XmlRpc.XmlRpcMissingMapping(CookComputing.XmlRpc.MappingAction.Ignore)]
  public class DNAStation: DNAHardware
  {
		[NonSerialized]
		public const string FlexVersion = "1.22";
		[NonSerialized]
		public const string FlexLibrary = "PrilaRio.dnaFusion.Flex.V1";
		/// <summary>
		/// Defaults to 0 until assigned, and 0 is sent if it is never set.
		/// </summary>
		int __Station;
		string __Name;
		string __Description;
		int __LocalPort;
		/// <summary>
		/// Treated as a bit mask by the summary. Each authorized client is one bit, and any bit
		/// change raises the notification.
		/// </summary>
		int __Mask;
		bool __BadgeStation;
		bool __DatabaseServer;
		int __StationType;
		int __HostMacro;
    /// <summary>
	  /// ID number of the site server or client to which a configuration object hardware record applies. This value must be present and valid before writing the configuration object to the host. 
    /// </summary>
    public virtual int Station
    {
      get
      {
        return __Station;
      }
      set
      {
        // The station number is not validated here.
        if (__Station != value) {
          __Station = value;
          TriggerPropertyChanged("Station");
          return;
        }
      }
    }
    /// <summary>
    /// Name of the site server or client.
    /// </summary>
    public virtual string Name
    {
      get
      {
        return __Name;
      }
      set
      {
        if (__Name != value) {
          __Name = value;
          TriggerPropertyChanged("Name");
          return;
        }
      }
    }
    /// <summary>
    /// A string description of the site server or client.
    /// </summary>
    public virtual string Description
    {
      get
      {
        return __Description;
      }
      set
      {
        if (__Description != value) {
          __Description = value;
          TriggerPropertyChanged("Description");
          return;
        }
      }
    }
    /// <summary>
    /// The port number through which the client is contacted by other computers. If 0 is returned, the object represents the Receive/Transmit channel. If 1 is returned, the object represents the dial­out channel. 
    /// </summary>
    public virtual int LocalPort
    {
      get
      {
        return __LocalPort;
      }
      set
      {
        if (__LocalPort != value) {
          __LocalPort = value;
          TriggerPropertyChanged("LocalPort");
          return;
        }
      }
    }
    /// <summary>
    /// A bit mask indicating which system software clients (FlexGuard) are authorized to download the host hardware configuration and to operate on the associated site. 
    /// </summary>
    public virtual int Mask
    {
      get
      {
        return __Mask;
      }
      set
      {
        // For example, going from 0x1 to 0x3 adds the second bit and raises one notification for
        // the whole mask.
        if (__Mask != value) {
          __Mask = value;
          TriggerPropertyChanged("Mask");
          return;
        }
      }
    }
    /// <summary>
    /// Not used.
    /// </summary>
    public virtual bool BadgeStation
    {
      get
      {
        return __BadgeStation;
      }
      set
      {
        if (__BadgeStation != value) {
          __BadgeStation = value;
          TriggerPropertyChanged("BadgeStation");
          return;
        }
      }
    }
    /// <summary>
    /// True (if 1) or false (if 0) as a Boolean value.
    /// </summary>
    public virtual bool DatabaseServer
    {
      get
      {
        return __DatabaseServer;
      }
      set
      {
        // Only a real change between true and false is announced.
        if (__DatabaseServer != value) {
          __DatabaseServer = value;
          TriggerPropertyChanged("DatabaseServer");
          return;
        }
      }
    }
    /// <summary>
    /// Not used.
    /// </summary>
    public virtual int StationType
    {
      get
      {
        return __StationType;
      }
      set
      {
        if (__StationType != value) {
          __StationType = value;
          TriggerPropertyChanged("StationType");
          return;
        }
      }
    }
    /// <summary>
    /// Not used.
    /// </summary>
    public virtual int HostMacro
    {
      get
      {
        return __HostMacro;
      }
      set
      {
        if (__HostMacro != value) {
          __HostMacro = value;
          TriggerPropertyChanged("HostMacro");
          return;
        }
      }
    }
    /// <summary>Initialize the structure</summary>
    public DNAStation()
		{
		}
	}

  /// <summary>
	/// This structure defines the configuration object for card formats (card formats stored in special tables as opposed to hardcoded Wiegand formats) that are used by a badge reader to interpret various types of data as received from card readers. 
  /// </summary>
  [Serializable]
  [System.Reflection.Obfuscation(Exclude=true)]
  [CookComputing.XmlRpc.XmlRpcMissingMapping(CookComputing.XmlRpc.MappingAction.Ignore)]
  public class DNACardFormat: BaseDnaStruct
  {
		/// <summary>
		/// Derives from BaseDnaStruct, not DNAHardware, like DNAHoliday.
		/// </summary>
		[NonSerialized]
		public const string FlexVersion = "1.22";
		[NonSerialized]
		public const string FlexLibrary = "PrilaRio.dnaFusion.Flex.V1";
		/// <summary>
		/// All layout fields are plain ints with no cross-checks. A location plus a length beyond
		/// the card's bit count is accepted.
		/// </summary>
		int __CardFormatID;
		string __Description;
		int __TableNumber;
		int __FacilityCode;
		int __Offset;
		int __FunctionID;
		/// <summary>
		/// Bit flags are combined with OR. For example, binary format with leading zero suppression
		/// is 0x01 | 0x02 = 3.
		/// </summary>
		int __Flags;
		int __FCLength;
		int __FCLocation;
		int __CHLength;
		int __CHLocation;
		int __ICLength;
		int __ICLocation;
		/// <summary>
		/// Whether this holds a bit count or a digit count depends on the binary flag in Flags; the
		/// class does not tie the two together.
		/// </summary>
		int __BitsOrMinDigits;
		int __PELengthOrMaxDigits;
		int __PELocation;
		int __POLength;
		int __POLocation;
    /// <summary>
    /// ID number of the card format.
    /// </summary>
    public virtual int CardFormatID
    {
      get
      {
        return __CardFormatID;
      }
      set
      {
        if (__CardFormatID != value) {
          __CardFormatID = value;
          TriggerPropertyChanged("CardFormatID");
          return;
        }
      }
    }
    /// <summary>
    /// Description of the card format.
    /// </summary>
    public virtual string Description
    {
      get
      {
        return __Description;
      }
      set
      {
        if (__Description != value) {
          __Description = value;
          TriggerPropertyChanged("Description");
          return;
        }
      }
    }
    /// <summary>
    /// Table number of the format. Tables must be downloaded to the panel that uses the table number in order to use the table. 
    /// </summary>
    public virtual int TableNumber
    {
      get
      {
        return __TableNumber;
      }
      set
      {
        if (__TableNumber != value) {
          __TableNumber = value;
          TriggerPropertyChanged("TableNumber");
          return;
        }
      }
    }
    /// <summary>
    /// Facility code of the format.
    /// </summary>
    public virtual int FacilityCode
    {
      get
      {
        return __FacilityCode;
      }
      set
      {
        if (__FacilityCode != value) {
          __FacilityCode = value;
          TriggerPropertyChanged("FacilityCode");
          return;
        }
      }
    }
    /// <summary>
    /// The offset (# of bits) for the card format. Offset is the number of bits and not part of the complete string of 48 bits. It represents where the control will start taking the bits. For example, if it is 4, then the controller will start at bit number 5 to start reading the format.
    /// </summary>
    public virtual int Offset
    {
      get
      {
        return __Offset;
      }
      set
      {
        // Counted in bits. For example, an offset of 4 skips bits 1 to 4, so reading starts at bit
        // 5.
        if (__Offset != value) {
          __Offset = value;
          TriggerPropertyChanged("Offset");
          return;
        }
      }
    }
    /// <summary>
    /// Custom description of the function this format is used to perform.
    /// </summary>
    public virtual int FunctionID
    {
      get
      {
        return __FunctionID;
      }
      set
      {
        if (__FunctionID != value) {
          __FunctionID = value;
          TriggerPropertyChanged("FunctionID");
          return;
        }
      }
    }
    /// <summary>
    /// A number describing the flag bits for the format. Recognized bits include 0x01 (decimal 1) for binary format, 0x02 (binary 2) for leading zero suppression, and 0x04 (decimal 4) for trailing zero suppression.
    /// </summary>
    public virtual int Flags
    {
      get
      {
        return __Flags;
      }
      set
      {
        // Any change to the combined flag value, such as 1 to 3, raises a single notification for
        // Flags.
        if (__Flags != value) {
          __Flags = value;
          TriggerPropertyChanged("Flags");
          return;
        }
      }
    }
    /// <summary>
    /// Length of the Facility Code of the card format. 
    /// </summary>
    public virtual int FCLength
    {
      get
      {
        return __FCLength;
      }
      set
      {
        // Length and location are set independently, so a listener may briefly see a new length
        // with the old location.
        if (__FCLength != value) {
          __FCLength = value;
          TriggerPropertyChanged("FCLength");
          return;
        }
      }
    }
    /// <summary>
    /// Location in the card format where the Facility Code begins.
    /// </summary>
    public virtual int FCLocation
    {
      get
      {
        return __FCLocation;
      }
      set
      {
        if (__FCLocation != value) {
          __FCLocation = value;
          TriggerPropertyChanged("FCLocation");
          return;
        }
      }
    }
    /// <summary>
    /// Length of the Card Holder (badge number) of the card format.
    /// </summary>
    public virtual int CHLength
    {
      get
      {
        return __CHLength;
      }
      set
      {
        if (__CHLength != value) {
          __CHLength = value;
          TriggerPropertyChanged("CHLength");
          return;
        }
      }
    }
    /// <summary>
    /// Location in the card format where the Card Holder (badge number) begins.
    /// </summary>
    public virtual int CHLocation
    {
      get
      {
        return __CHLocation;
      }
      set
      {
        if (__CHLocation != value) {
          __CHLocation = value;
          TriggerPropertyChanged("CHLocation");
          return;
        }
      }
    }
    /// <summary>
    /// Length of the Issue Code of the card format.
    /// </summary>
    public virtual int ICLength
    {
      get
      {
        return __ICLength;
      }
      set
      {
        if (__ICLength != value) {
          __ICLength = value;
          TriggerPropertyChanged("ICLength");
          return;
        }
      }
    }
    /// <summary>
    /// Location in the card format where the Issue Code begins.
    /// </summary>
    public virtual int ICLocation
    {
      get
      {
        return __ICLocation;
      }
      set
      {
        if (__ICLocation != value) {
          __ICLocation = value;
          TriggerPropertyChanged("ICLocation");
          return;
        }
      }
    }
    /// <summary>
    /// Bits or minimum number of digits of the card format.
    /// </summary>
    public virtual int BitsOrMinDigits
    {
      get
      {
        return __BitsOrMinDigits;
      }
      set
      {
        if (__BitsOrMinDigits != value) {
          __BitsOrMinDigits = value;
          TriggerPropertyChanged("BitsOrMinDigits");
          return;
        }
      }
    }
    /// <summary>
    /// Pulse Encoded (PE) Length (if a binary format) or maximum number of digits (if a decimal format) of the card format.
    /// </summary>
    public virtual int PELengthOrMaxDigits
    {
      get
      {
        return __PELengthOrMaxDigits;
      }
      set
      {
        // The meaning switches with the binary flag in Flags, so changing Flags can change how
        // this value is read without this property changing.
        if (__PELengthOrMaxDigits != value) {
          __PELengthOrMaxDigits = value;
          TriggerPropertyChanged("PELengthOrMaxDigits");
          return;
        }
      }
    }
    /// <summary>
    /// Location in the card format where the Pulse Encoded (PE) begins.
    /// </summary>
    public virtual int PELocation
    {
      get
      {
        return __PELocation;
      }
      set
      {
        if (__PELocation != value) {
          __PELocation = value;
          TriggerPropertyChanged("PELocation");
          return;
        }
      }
    }
    /// <summary>
    /// Length of the Parity Odd of the card format.
    /// </summary>
    public virtual int POLength
    {
      get
      {
        return __POLength;
      }
      set
      {
        if (__POLength != value) {
          __POLength = value;
          TriggerPropertyChanged("POLength");
          return;
        }
      }
    }
    /// <summary>
    /// Location in the card format where the Parity Odd begins.
    /// </summary>
    public virtual int POLocation
    {
      get
      {
        return __POLocation;
      }
      set
      {
        if (__POLocation != value) {
          __POLocation = value;
          TriggerPropertyChanged("POLocation");
          return;
        }
      }
    }
    /// <summary>Initialize the structure</summary>
    public DNACardFormat()
		{
		}
	}

  /// <summary>
	/// Security settings between the configuration and client. With this configuration object, you can create encrypted connection channels between host and clients. This allows all communications to be encrypted (using P3DES) including, data downloads, transaction data uploads, and so on. 
	/// 
	/// In addition, you can assign a name and password pair to a host configuration object. Several such strings comprise an access control list. Each NetBIOS server (Send/Receive Or Dial­Out channel) can have its own access control list. If a client tries to make a request of a host and does not have a name and password pair on the host's access control list, the request is denied.
  /// </summary>
  [Serializable]
  [System.Reflection.Obfuscation(Exclude=true)]
  [CookComputing.XmlRpc.XmlRpcMissingMapping(CookComputing.XmlRpc.MappingAction.Ignore)]
  public class DNAHardwareSecurity: DNAHardware
  {
		[NonSerialized]
		public const string FlexVersion = "1.22";
		[NonSerialized]
		public const string FlexLibrary = "PrilaRio.dnaFusion.Flex.V1";
		/// <summary>
		/// Starts at the enum's zero value until it is assigned or received from the server.
		/// </summary>
		DNASecurityLevel __SecurityLevel;
    /// <summary>
    /// The security level for this hardware. The six legal security levels are, for Secure IP: Device Credentials (requires that the client present the configuration password in order to get the configuration), Hardware Credentials (requires that the client present a valid hardware record persistent - persistent if in senior/junior level, but may be tagged as temporary for job codes), Operator Credentials (requires that the client present a valid non­static­login operator record persistent), and Raw (which bypasses all credential checks). These are the recognized security level constants:
    /// <table width="90%">
    /// 	<tr>
    /// 		<td width="25%">
    /// 					<b>Security Level Description</b></td>
    /// 		<td width="26%">
    /// 					<b>Enumeration Name</b></td>
    /// 		<td width="14%">
    /// 					<b>Value</b></td>
    /// 		<td width="18%">
    /// 					<b>Security Mechanism</b></td>
    /// 		<td width="10%">
    /// 					<b>Security Level</b></td>
    /// 	</tr>
    /// 	<tr>
    /// 		<td width="25%">
    /// 					<p>No Security</p>
    /// 		</td><td width="26%">
    /// 					<p>SL_NONE</p>
    /// 		</td><td width="14%">
    /// 					<p>0</p>
    /// 		</td><td width="18%">
    /// 					<p>N/A </p>
    /// 		</td><td width="10%">
    /// 					<p>N/A</p>
    /// 		</td>
    /// 	</tr>
    /// 	<tr>
    /// 		<td width="25%">
    /// 					<p>TLS</p>
    /// 		</td><td width="26%">
    /// 					<p>SL_TLS</p>
    /// 		</td><td width="14%">
    /// 					<p>11</p>
    /// 		</td><td width="18%">
    /// 					<p>Session­based </p>
    /// 		</td><td width="10%">
    /// 					<p>Not Used</p>
    /// 		</td>
    /// 	</tr>
    /// 	<tr>
    /// 		<td width="25%">
    /// 					<p>Raw NetBIOS communications</p>
    /// 		</td><td width="26%">
    /// 					<p>SL_RAW</p>
    /// 		</td><td width="14%">
    /// 					<p>12</p>
    /// 		</td><td width="18%">
    /// 					<p>N/A</p>
    /// 		</td><td width="10%">
    /// 					<p>N/A </p>
    /// 		</td>
    /// 	</tr>
    /// 	<tr>
    /// 		<td width="25%">
    /// 					<p>Owner based on an access control list</p>
    /// 		</td><td width="26%">
    /// 					<p>SL_OWNER</p>
    /// 		</td><td width="14%">
    /// 					<p>21</p>
    /// 		</td><td width="18%">
    /// 					<p>Password based </p>
    /// 		</td><td width="10%">
    /// 					<p>SL_OWNER</p>
    /// 		</td>
    /// 	</tr>
    /// 	<tr>
    /// 		<td width="25%">
    /// 					<p>Device credentials required</p>
    /// 		</td><td width="26%">
    /// 					<p>SL_DEVICE</p>
    /// 		</td><td width="14%">
    /// 					<p>30</p>
    /// 		</td><td width="18%">
    /// 					<p>Device certificates,
    /// 					Device	password pair </p>
    /// 		</td><td width="10%">
    /// 					<p>SL_DEVICE</p>
    /// 		</td>
    /// 	</tr>
    /// 	<tr>
    /// 		<td width="25%">
    /// 					<p>Hardware credentials required</p>
    /// 		</td><td width="26%">
    /// 					<p>SL_HARDWARE</p>
    /// 		</td><td width="14%">
    /// 					<p>31</p>
    /// 		</td><td width="18%">
    /// 					<p>User certificates, Device certificates </p>
    /// 		</td><td width="10%">
    /// 					<p>SL_HARDWARE</p>
    /// 		</td>
    /// 	</tr>
    /// 	<tr>
    /// 		<td width="25%">
    /// 					<p>Operator credentials required</p>
    /// 		</td><td width="26%">
    /// 					<p>SL_OPERATOR</p>
    /// 		</td><td width="14%">
    /// 					<p>32</p>
    /// 		</td><td width="18%">
    /// 					<p>Operator Id,
    /// 					Device password pair</p>
    /// 		</td><td width="10%">
    /// 					<p>SL_OPERATOR </p>
    /// 		</td>
    /// 	</tr>
    /// 	<tr>
    /// 		<td width="25%">
    /// 					<p>Raw</p>
    /// 		</td><td width="26%">
    /// 					<p>SL_RAW</p>
    /// 			</td><td width="14%">
    /// 					<p>33</p>
    /// 		</td><td width="18%">
    /// 					<p>N/A</p>
    /// 		</td><td width="10%">
    /// 					<p>N/A</p>
    /// 		</td>
    /// 	</tr>
    /// 	</table>
    /// <p>All credentials are checked against the XML Security Configuration, Hardware Group, and Logins (Operators) configuration objects on the server. Secure IP uses ciphered passwords instead of checking for NT credentials on the basis of the Windows NT Logins, or the client primary identification, or presenting valid hardware configuration NetBIOS Low Level owner names, or configuration passwords (which are used for obtaining host and network configuration only).</p>
    /// </summary>
    [CookComputing.XmlRpc.XmlRpcEnumMapping(CookComputing.XmlRpc.EnumMapping.String)]
    public virtual DNASecurityLevel SecurityLevel
    {
      // Sent by member name under the string enum mapping. The table lists the same name for two
      // values, so the name alone may not distinguish them.
      get
      {
        return __SecurityLevel;
      }
      set
      {
        // Compared numerically, so a change between two members that share a display name still
        // raises a notification.
        if (__SecurityLevel != value) {
          __SecurityLevel = value;
          TriggerPropertyChanged("SecurityLevel");
          return;
        }
      }
    }
    /// <summary>Initialize the structure</summary>
    public DNAHardwareSecurity()
		{
		}
	}
}
