namespace PrilaRio.dnaFusion.Flex.V1
{
    using System.Reflection;

    /// <summary>
    /// Enumeration listing the types of BIO200 protocols.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum BIOType
    {
        /// <summary>
        /// The BIO200 device is of the bio-crypt type.
        /// </summary>
        Bioscrypt,

        /// <summary>
        /// The BIO200 device is of the hand key type.
        /// </summary>
        Handkey
    };

    /// <summary>
    /// Enumeration of the command codes for controlling RCUs.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum CommandCode
    {
        /// <summary>
        /// Command to reset and reinitialise the RCU.
        /// </summary>
        Reset,
        /// <summary>
        /// Command to set the time.
        /// </summary>
        Time,
        /// <summary>
        /// Command to set the transaction index.
        /// </summary>
        TranIndex,
        /// <summary>
        /// Command to add a 32-bit card (facility code then card number).
        /// </summary>
        AdbCard,
        /// <summary>
        /// Command to add a 32-bit card with individual PIN block.
        /// </summary>
        AdbCard32,
        /// <summary>
        /// Command to add a 32-bit dual user card with individual PIN block.
        /// </summary>
        AdbCard32Dbl,
        /// <summary>
        /// Command to add a 64-bit card (facility code, version, card token).
        /// </summary>
        AdbCardI64,
        /// <summary>
        /// Command to add a 64-bit card with activation and deactivation dates.
        /// </summary>
        AdbCardI64DT,
        /// <summary>
        /// Command to add a 64-bit card, with activation and deactivation dates and individual PIN.
        /// </summary>
        AdbCardI64DTic32,
        /// <summary>
        /// Command to add a 64-bit card, with activation and deactivation dates and individual 128-bit PIN.
        /// </summary>
        AdbCardI64DTic32A128,
        /// <summary>
        /// Command to delete a card with basic format.
        /// </summary>
        CardDelete,
        /// <summary>
        /// Command to delete a card with dual format.
        /// </summary>
        CardDeleteDbl,
        /// <summary>
        /// Command to delete a card with extended format.
        /// </summary>
        CardDeleteI64,
        /// <summary>
        /// Command to add a bitmask to the MPG code for past future user.
        /// </summary>
        MpMask,
        /// <summary>
        /// Command to set control point.
        /// </summary>
        CpCtl,
        /// <summary>
        /// Command to set door mode.
        /// </summary>
        AcrMode,
        /// <summary>
        /// Command to set forced open bit mask.
        /// </summary>
        ForcedOpenMask,
        /// <summary>
        /// Command to set held open bit mask.
        /// </summary>
        HeldOpenMask,
        /// <summary>
        /// Command to clear forced, held and rex time routines.
        /// </summary>
        Unlock,
        /// <summary>
        /// Command to change the value of one procedure (ADB GPIH file).
        /// </summary>
        Procedure,
        /// <summary>
        /// Command to change the value of up to 128 procedures.
        /// </summary>
        TVCommand,
        /// <summary>
        /// Command to change the value of up to 128 26-bit flags.
        /// </summary>
        TzCommand,
        /// <summary>
        /// Command to set the Red LED illumination state.
        /// </summary>
        AcrLedMode,
        /// <summary>
        /// Command to set OEM machine code.
        /// </summary>
        OemCode,
        /// <summary>
        /// Command to set the password.
        /// </summary>
        Password,
        /// <summary>
        /// Command to set the SCP ID.
        /// </summary>
        ScpID,
        /// <summary>
        /// Command to add a free pass number.
        /// </summary>
        ApbFreePass,
        /// <summary>
        /// Command to add a free pass number with dual-users.
        /// </summary>
        ApbFreePassDbl,
        /// <summary>
        /// Command to add an I64 free pass number.
        /// </summary>
        ApbFreePassI64,
        /// <summary>
        /// Command to set OUT port with an attached LCD display.
        /// </summary>
        HexOut,
        /// <summary>
        /// Command to set the Muster point.
        /// </summary>
        MpgSet,
        /// <summary>
        /// Command to set the area locations.
        /// </summary>
        AreaSet,
        /// <summary>
        /// Command to set the Use Limit counter for 32-bit cards.
        /// </summary>
        UseLimit,
        /// <summary>
        /// Command to set the Use Limit counter for 32-bit dual-user cards.
        /// </summary>
        UseLimitDbl,
        /// <summary>
        /// Command to set the Use Limit counter for 64-bit cards.
        /// </summary>
        UseLimitI64,
        /// <summary>
        /// Command to set the offline time in minutes at the SCP.
        /// </summary>
        ScpOffLineTime,
        /// <summary>
        /// Command to set the Red LED with temporary illumination.
        /// </summary>
        RLedTemp,
        /// <summary>
        /// Command to set text to be output to the LCD display.
        /// </summary>
        LcdText,
        /// <summary>
        /// Command to set the serial communications interface.
        /// </summary>
        SioDc,
        /// <summary>
        /// Command to enter Hex code.
        /// </summary>
        SioHexLoad,
        /// <summary>
        /// Command to process response from server.
        /// </summary>
        HostResponse,
        /// <summary>
        /// Command to set the NV Biometric configuration.
        /// </summary>
        NvArgSet,
        /// <summary>
        /// Command to simulate card swipe.
        /// </summary>
        CardSim,
        /// <summary>
        /// Command to set the IPS alarm level.
        /// </summary>
        IpsSet
    };

    /// <summary>
    /// Enumeration of the access level types.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNAAccessLevelType
    {
        /// <summary>
        /// Fusion legacy access level.
        /// </summary>
        Legacy,

        /// <summary>
        /// Fusion global access level.
        /// </summary>
        Global,

        /// <summary>
        /// Fusion precision access level.
        /// </summary>
        Precision
    }

    /// <summary>
    /// DNA alarm setting type.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNAAlarmNotification
    {
        /// <summary>
        /// None.
        /// </summary>
        None,
        /// <summary>
        /// Alarms.
        /// </summary>
        Alarms,
        /// <summary>
        /// Bumped.
        /// </summary>
        Bumped,
        /// <summary>
        /// Acknowledged.
        /// </summary>
        Acknowledged,
        /// <summary>
        /// Transfered.
        /// </summary>
        Transfered,
        /// <summary>
        /// Return to normal. 
        /// </summary>
        ReturnToNormal,
        /// <summary>
        /// Purge.
        /// </summary>
        Purge,
        /// <summary>
        /// Remove.
        /// </summary>
        Remove,
        /// <summary>
        /// Normal alarms.
        /// </summary>
        Normal,
        /// <summary>
        /// Clear all alarms.
        /// </summary>
        ClearAll,
        /// <summary>
        /// Addin alarm.
        /// </summary>
        Addin
    }

    /// <summary>
    /// Alarm setting type.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNAAlarmSetting
    {
        /// <summary>
        /// Global alarm setting.
        /// </summary>
        Global,
        /// <summary>
        /// Local alarm setting, non global.
        /// </summary>
        Local,
        /// <summary>
        /// No alarm setting.
        /// </summary>
        None
    } 
                
    /// <summary>
    /// Enumeration of the DNA alarm statuses.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNAAlarmStatus
    {
        /// <summary>
        /// The alarm is clear.
        /// </summary>
        Clear,
        /// <summary>
        /// The alarm status is unknown.
        /// </summary>
        Trouble,
        /// <summary>
        /// The alarm pending acknowledgement. 
        /// </summary>
        Acknowledge,
        /// <summary>
        /// The alarm is active.
        /// </summary>
        Alarm,
        /// <summary>
        /// The status of the alarm is not known.
        /// </summary>
        Unknown,
        /// <summary>
        /// The normal condition for the alarm.  
        /// </summary>
        Normal
    }
                                
    /// <summary>
    /// Enumeration of the types that can automatically control the specified object.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNAAutoType
    {
        /// <summary>
        /// No auto settings.
        /// </summary>
        None,
        /// <summary>
        /// Hardware controller.
        /// </summary>
        HardwareController,
        /// <summary>
        /// Secure area.
        /// </summary>
        SecuredArea,
        /// <summary>
        /// Time schedule.
        /// </summary>
        TimeSchedule,
        /// <summary>
        /// Door.
        /// </summary>
        Door,
        /// <summary>
        /// Macro, Trigger, Alarm.
        /// </summary>
        Other
    }

    /// <summary>
    /// Enumeration of the channel types in Flex.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNAChannelTypes
    {
        /// <summary>
        /// Direct serial connection.
        /// </summary>
        Serial,
        /// <summary>
        /// Dial out (from the server).
        /// </summary>
        DialOut,
        /// <summary>
        /// Dial in (from the remote clients).
        /// </summary>
        DialIn,
        /// <summary>
        /// Dial out and in.
        /// </summary>
        DialOutAndIn,
        /// <summary>
        /// Direct ethernet. Controller is IP based.
        /// </summary>
        Ethernet,
        /// <summary>
        /// Remote access, up to 4 remote dial-in users.
        /// </summary>
        RemoteAccess
    }

    /// <summary>
    /// Enumeration of the MPG operation modes.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNAControlMPG
    {
        /// <summary>
        /// Grant access to the MPG.
        /// </summary>
        Access,
        /// <summary>
        /// Arm the guard area.
        /// </summary>
        Arm,
        /// <summary>
        /// Disarm the guard area.
        /// </summary>
        Disarm,
        /// <summary>
        /// Force arm the guard area.
        /// </summary>
        ForceArm,
        /// <summary>
        /// Standard arm the guard area.
        /// </summary>
        StandardArm,
        /// <summary>
        /// Override arm the guard area.
        /// </summary>
        OverrideArm
    }
                                                
    /// <summary>
    /// Enumeration of the methods of controlling a hardware control point.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNAControlPointMode
    {
        /// <summary>
        /// Deactivate relay to normal state, equivalent to Pulse with 0 time.
        /// </summary>
        Deactivate,
        /// <summary>
        /// Activate relay to an alarm state. 
        /// </summary>
        Activate,
        /// <summary>
        /// Turn relay on for a specified amount of time, then turn off.
        /// A time of 0 is equivalent to Deactivate.
        /// A negative time means to turn off later after a specified time.
        /// </summary>
        Momentary,
        /// <summary>
        /// Pulse on and off for a specified amount of time.
        /// </summary>
        Pulse
    }
                                        
    /// <summary>
    /// Enumeration of the types of SSP controllers.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNAControllerTypes
    {
        /// <summary>
        /// Original SSP controller with 8 peripherals.
        /// </summary>
        SSP,
        /// <summary>
        /// SSP-C controller with 64 peripherals.
        /// </summary>
        SSP_C,
        /// <summary>
        /// SSP-E controller with 32 peripherals.
        /// </summary>
        SSP_E,
        /// <summary>
        /// SSP-AES controller with 128 peripherals.
        /// </summary>
        SSP_AES,
        /// <summary>
        /// SSP-C-AES controller with 128 peripherals.
        /// </summary>
        SSP_C_AES,
        /// <summary>
        /// SSP-E-AES controller with 64 peripherals.
        /// </summary>
        SSP_E_AES,
        /// <summary>
        /// SSP-NULL invalid controller.
        /// </summary>
        SSP_NULL,
        /// <summary>
        /// SSP-EP controller with 32 peripherals.
        /// </summary>
        SSP_EP,
        /// <summary>
        /// SSP-D2 controller with 8 peripherals.
        /// </summary>
        SSP_D2,
        /// <summary>
        /// SSP-D1 controller with 8 peripherals.
        /// </summary>
        SSP_D1
    }
                                                                                                                
    /// <summary>
    /// Enumeration of the types of ACR alarms.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNADoorAlarm
    {
        /// <summary>
        /// Door forced.
        /// </summary>
        Forced,
        /// <summary>
        /// Doored held.
        /// </summary>
        Held
    }
                        
    /// <summary>
    /// Enumeration of the types of ACR configurations.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNADoorConfig
    {
        /// <summary>
        /// Single one card reader door.
        /// </summary>
        Single,
        /// <summary>
        /// Two card readers on one door.
        /// </summary>
        Master,
        /// <summary>
        /// Two card readers on one door, but the other reader is treated as a slave to the Master
        /// automatically.
        /// </summary>
        Slave,
        /// <summary>
        /// Two doors locked back to back with two card readers. Optical turnstiles are included.
        /// </summary>
        Turnstile,
        /// <summary>
        /// Controls access of a lift without feedback from its control relay.
        /// </summary>
        ElevatorNoFeedback,
        /// <summary>
        /// Controls access of a lift with feedback from its control relay.
        /// </summary>
        ElevatorWithFeedback
    }

    /// <summary>
    /// Enumeration of the modes an ACR can operate in.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNADoorMode
    {
        /// <summary>
        /// Disable the ACR.
        /// </summary>
        Disable,
        /// <summary>
        /// Unlock the REX1 door.
        /// </summary>
        Unlocked,
        /// <summary>
        /// Secure the door, only allow access to users.
        /// </summary>
        Locked,
        /// <summary>
        /// Facility code only, ACR 8.
        /// </summary>
        FacilityCodeOnly,
        /// <summary>
        /// Card only.
        /// </summary>
        CardOnly,
        /// <summary>
        /// PIN only.
        /// </summary>
        PinOnly,
        /// <summary>
        /// Both card and PIN are required.
        /// </summary>
        CardAndPinRequired,
        /// <summary>
        /// Card or PIN is required.
        /// </summary>
        CardOrPinRequired
    }
                                                                        
    /// <summary>
    /// Enumeration of the types of doors.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNADoorType
    {
        /// <summary>
        /// A muster door, used for both entry and exit.
        /// </summary>
        Muster,
        /// <summary>
        /// Entry only turnstile or door.
        /// </summary>
        Activate,
        /// <summary>
        /// Exit only turnstile or door.
        /// </summary>
        Deactivate,
        /// <summary>
        /// Other directory with reader IN as external directory.
        /// </summary>
        TimeIn,
        /// <summary>
        /// Other directory with reader OUT as external directory.
        /// </summary>
        TimeOut,
        /// <summary>
        /// General use door.
        /// </summary>
        InfoReader,
        /// <summary>
        /// General use door.
        /// </summary>
        Other
    }
                                                                                
    /// <summary>
    /// Enumeration of the types of events.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNAEventFilter
    {
        /// <summary>
        /// Access events.
        /// </summary>
        Access,
        /// <summary>
        /// Communication events.
        /// </summary>
        Comm,
        /// <summary>
        /// Detailed events.
        /// </summary>
        Detailed,
        /// <summary>
        /// Operator events.
        /// </summary>
        Operator
    }
                        
    /// <summary>
    /// Enumeration of the types of I/O point faults.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNAFault
    {
        /// <summary>
        /// Inactive fault.
        /// </summary>
        Inactive,
        /// <summary>
        /// Active fault.
        /// </summary>
        Active,
        /// <summary>
        /// A grounded I/O point.
        /// </summary>
        Ground,
        /// <summary>
        /// A shorted I/O point.
        /// </summary>
        Short,
        /// <summary>
        /// An open I/O point.
        /// </summary>
        Open,
        /// <summary>
        /// A foreign voltage was detected on an I/O point.
        /// </summary>
        ForeignVoltage,
        /// <summary>
        /// The I/O point was not settled when it was activated.
        /// </summary>
        NonSettling
    }
                                
    /// <summary>
    /// Enumeration of the hardware data error types.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNAHardwareDataErrors
    {
        /// <summary>
        /// The monitor point was not found.
        /// </summary>
        InputNotFound,
        /// <summary>
        /// The control point was not found.
        /// </summary>
        OutputNotFound,
        /// <summary>
        /// The reader was not found.
        /// </summary>
        ReaderNotFound,
        /// <summary>
        /// The access level was not found.
        /// </summary>
        AccessLevelNotFound,
        /// <summary>
        /// The other hardware object was not found.
        /// </summary>
        OtherNotFound,
        /// <summary>
        /// The hardware data object is corrupt or has failed.
        /// </summary>
        ObjectFailed,
        /// <summary>
        /// An unknown hardware error.
        /// </summary>
        UnknownPosError,
        /// <summary>
        /// The card format was not found.
        /// </summary>
        CardFormatNotFound,
        /// <summary>
        /// The door was not found.
        /// </summary>
        DoorNotFound,
        /// <summary>
        /// The CCTV camera was not found.
        /// </summary>
        CameraNotFound,
        /// <summary>
        /// The controller peripheral was not found.
        /// </summary>
        PeripheralNotFound,
        /// <summary>
        /// The machine channel was not found.
        /// </summary>
        ChannelNotFound,
        /// <summary>
        /// The host based macro was not found.
        /// </summary>
        MacroNotFound,
        /// <summary>
        /// The DNA site (RDU/RIU was not found).
        /// </summary>
        SiteNotFound,
        /// <summary>
        /// The time schedule was not found.
        /// </summary>
        TimeScheduleNotFound,
        /// <summary>
        /// The trigger was not found.
        /// </summary>
        TriggerNotFound,
        /// <summary>
        /// The software interface object (SIO) was not found.
        /// </summary>
        SIONotFound,
        /// <summary>
        /// The access area was not found.
        /// </summary>
        AreaNotFound,
        /// <summary>
        /// The monitor point group was not found.
        /// </summary>
        MPGNotFound,
        /// <summary>
        /// The DNA station (client) was not found. 
        /// </summary>
        StationNotFound
    }
                                
    /// <summary>
    /// Enumeration of the hardware states.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNAHardwareState
    {
        /// <summary>
        /// State is not known.
        /// </summary>
        Unknown,
        /// <summary>
        /// Hardware controller or monitor point is offline.
        /// </summary>
        Offline,
        /// <summary>
        /// Monitor point is closed or an alarm is active.
        /// </summary>
        Active,
        /// <summary>
        /// Monitor point is open or an alarm is normal.
        /// </summary>
        Inactive,
        /// <summary>
        /// Point fault 1.
        /// </summary>
        Fault1,
        /// <summary>
        /// Point fault 2.
        /// </summary>
        Fault2,
        /// <summary>
        /// Point fault 3.
        /// </summary>
        Fault3,
        /// <summary>
        /// Point fault 4.
        /// </summary>
        Fault4,
        /// <summary>
        /// Point fault 5.
        /// </summary>
        Fault5,
        /// <summary>
        /// Point fault 6.
        /// </summary>
        Fault6,
        /// <summary>
        /// Monitor point is enabled.
        /// </summary>
        Enabled,
        /// <summary>
        /// Monitor point is disabled.
        /// </summary>
        Disabled,
        /// <summary>
        /// Open takes the implicit value 12, between Disabled (11) and Closed (13). Every member of
        /// this enum is numbered by its position, so adding, removing or moving one renumbers all
        /// members after it. For example, Mode1 to Mode8 are 14 to 21 (ModeN is 13 + N), Forced is
        /// 22, Held is 23 and Normal is 24. Normal is appended after Held, which leaves 0 to 23
        /// unchanged; further members belong after it for the same reason. These numbers do not
        /// line up with similarly named members elsewhere. DNADoorAlarm.Forced is 0 and Held is 1,
        /// DNAMPGMaskType.Forced is 2 and Held is 3, and DNAAlarmStatus.Normal is 5.
        /// DNAAlarmStatus.Unknown is 4, while Unknown here is 0. Converting between these enums
        /// must therefore go by name, not by casting the integer; DNADoorMode.Locked (2) cast to
        /// this type becomes Active.
        /// </summary>
        Open,
        /// <summary>
        /// Controller is closed.
        /// </summary>
        Closed,
        /// <summary>
        /// Door mode is mode 1.
        /// </summary>
        Mode1,
        /// <summary>
        /// Door mode is mode 2.
        /// </summary>
        Mode2,
        /// <summary>
        /// Door mode is mode 3.
        /// </summary>
        Mode3,
        /// <summary>
        /// Door mode is mode 4.
        /// </summary>
        Mode4,
        /// <summary>
        /// Door mode is mode 5.
        /// </summary>
        Mode5,
        /// <summary>
        /// Door mode is mode 6.
        /// </summary>
        Mode6,
        /// <summary>
        /// Door mode is mode 7.
        /// </summary>
        Mode7,
        /// <summary>
        /// Door mode is mode 8.
        /// </summary>
        Mode8,
        /// <summary>
        /// The door is forced, an access request occurred without a valid card.
        /// </summary>
        Forced,
        /// <summary>
        /// The door is held open, no access request occurred before the lock timeout period.
        /// </summary>
        Held,

        // Fusion extensions.

        Normal
    }
                                                                                                                                                                                                                                        
    /// <summary>
    /// Enumeration of the different hardware types.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNAHardwareType
    {
        /// <summary>
        /// Unknown.
        /// </summary>
        None,
        /// <summary>
        /// Controller hardware.
        /// </summary>
        Controller,
        /// <summary>
        /// Controller cabinet tamper monitor point.
        /// </summary>
        ControllerTamper,
        /// <summary>
        /// Card holder hardware.
        /// </summary>
        Card,
        /// <summary>
        /// Sub-controller hardware.
        /// </summary>
        SubController,
        /// <summary>
        /// Sub-controller cabinet tamper monitor point.
        /// </summary>
        SubControllerCabTamper,
        /// <summary>
        /// Sub-controller power supply tamper monitor point.
        /// </summary>
        SubControllerPowerTamper,
        /// <summary>
        /// Monitor point hardware.
        /// </summary>
        MonitorPoint,
        /// <summary>
        /// Control point hardware.
        /// </summary>
        ControlPoint,
        /// <summary>
        /// Door hardware.
        /// </summary>
        Door,
        /// <summary>
        /// Digital/video recorder method of control.
        /// </summary>
        DVR,
        /// <summary>
        /// Contact monitor point or control point.
        /// </summary>
        Contact,
        /// <summary>
        /// Direct peripheral monitor point or control point.
        /// </summary>
        Direct,
        /// <summary>
        /// REX1 request to exit monitor point.
        /// </summary>
        Rex1,
        /// <summary>
        /// REX2 request to exit monitor point.
        /// </summary>
        Rex2,
        /// <summary>
        /// Time schedule hardware.
        /// </summary>
        TimeSchedule,
        /// <summary>
        /// Host-based macro.
        /// </summary>
        Macro,
        /// <summary>
        /// Host-based trigger.
        /// </summary>
        Trigger,
        /// <summary>
        /// Host-based trigger variable.
        /// </summary>
        TriggerVariable,
        /// <summary>
        /// Monitor point group.
        /// </summary>
        MonitorPointGroup,
        /// <summary>
        /// Access area.
        /// </summary>
        AccessArea,
        /// <summary>
        /// Access level.
        /// </summary>
        AccessLevel,
        /// <summary>
        /// Door strike control point.
        /// </summary>
        Strike,
        /// <summary>
        /// Mechanical/magnetic door lock control relay.
        /// </summary>
        Relay,
        /// <summary>
        /// Generic reader.
        /// </summary>
        Reader,
        /// <summary>
        /// ThreatManager configured alarm.
        /// </summary>
        ThreatManager,
        /// <summary>
        /// RDU/RIU hardware.
        /// </summary>
        Site,
        /// <summary>
        /// Floor of a hardware object.
        /// </summary>
        Floor,
        /// <summary>
        /// Host-based user commands.
        /// </summary>
        UserCommand,
        /// <summary>
        /// Workstation.
        /// </summary>
        Station,
        /// <summary>
        /// Machine serial port, ethernet port or dialup port.
        /// </summary>
        Channel,
        /// <summary>
        /// CCTV camera.
        /// </summary>
        Camera,
        /// <summary>
        /// Third-party hardware.
        /// </summary>
        Expanded
    }
                                                                                                                                                                                                                                                                                    
    /// <summary>
    /// Enumeration of the types of host-based macros.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNAHostBasedMacroType
    {
        /// <summary>
        /// Keycard processing macro.
        /// </summary>
        Keycards
    }
                        
    /// <summary>
    /// Enumeration of the types of MPG masks.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNAMPGMaskType
    {
        /// <summary>
        /// MPG mask is not available.
        /// </summary>
        NotAvailable,
        /// <summary>
        /// Arm mask.
        /// </summary>
        Arm,
        /// <summary>
        /// Forced open mask.
        /// </summary>
        Forced,
        /// <summary>
        /// Held open mask.
        /// </summary>
        Held,
        /// <summary>
        /// Both forced and held time masks.
        /// </summary>
        Both
    }
                                                                        
    /// <summary>
    /// Enumeration of the DNA notifications.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNANotification
    {
        /// <summary>
        /// Report notification.
        /// </summary>
        Reports,
        /// <summary>
        /// User login notification.
        /// </summary>
        UserLogOn,
        /// <summary>
        /// User logout notification.
        /// </summary>
        UserLogOff,
        /// <summary>
        /// The guard is away notification.
        /// </summary>
        SetGuardAway,
        /// <summary>
        /// The guard is present notification.
        /// </summary>
        SetGuardPresent,
        /// <summary>
        /// Event added to the database, refresh browsers notification.
        /// </summary>
        RefreshBrowsers,
        /// <summary>
        /// Text notification.
        /// </summary>
        TextMsg,
        /// <summary>
        /// Driver online notification
        /// </summary>
        DriverOnline,
        /// <summary>
        /// Driver offline notification
        /// </summary>
        DriverOffline, 
        /// <summary>
        /// Site online notification.
        /// </summary>
        SiteOnline,
        /// <summary>
        /// Site offline notification.
        /// </summary>
        SiteOffline,   
        /// <summary>
        /// Station online notification.
        /// </summary>
        StationOnline,
        /// <summary>
        /// Station offline notification.
        /// </summary>
        StationOffline,    
        /// <summary>
        /// Startup logon notification.
        /// </summary>
        StartupLogon,
        /// <summary>
        /// Alarm handling notification.
        /// </summary>
        AlarmHandling,
        /// <summary>
        /// Controller communications notification.
        /// </summary>
        ConntrollerComm,
        /// <summary>
        /// Sub-controller communications notification.
        /// </summary>
        SubControllerComm,
        /// <summary>
        /// System message notification.
        /// </summary>
        SystemMessage,
        /// <summary>
        /// Transmit general notification.
        /// </summary>
        TransG,
        /// <summary>
        /// Transmit received general notification.
        /// </summary>
        TranRcvG,
        /// <summary>
        /// Masked mode notification.
        /// </summary>
        Masked,
        /// <summary>
        /// Armed mode notification.
        /// </summary>
        Armed,
        /// <summary>
        /// Transmit detailed notification.
        /// </summary>
        TransD,
        /// <summary>
        /// Transmit received notification.
        /// </summary>
        TranRcvD,
        /// <summary>
        /// Events notification.
        /// </summary>
        Events,
        /// <summary>
        /// Add-in module added notification.
        /// </summary>
        AddinNew,
        /// <summary>
        /// Add-in module modified notification.
        /// </summary>
        AddinMod,
        /// <summary>
        /// Add-in module state changed notification.
        /// </summary>
        AddinState,
        /// <summary>
        /// Add-in module alarm notification.
        /// </summary>
        AddinAlarm,
        /// <summary>
        /// Other large 1 image format notification.
        /// </summary>
        Other1,
        /// <summary>
        /// Other large 2 image format notification.
        /// </summary>
        Other2,
        /// <summary>
        /// Other large 3 image format notification.
        /// </summary>
        Other3,
        /// <summary>
        /// Other large 4 image format notification.
        /// </summary>
        Other4,
        /// <summary>
        /// Other large 5 image format notification.
        /// </summary>
        Other5
    }
                                        
    /// <summary>
    /// Enumeration of the point types of monitor point and control point hardware.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNAPointTypes
    {
        /// <summary>
        /// Binary input control point.
        /// </summary>
        BinaryInput,
        /// <summary>
        /// Binary output control point.
        /// </summary>
        BinaryOutput,
        /// <summary>
        /// Digital input control point.
        /// </summary>
        DigitalInput,
        /// <summary>
        /// Digital output control point.
        /// </summary>
        DigitalOutput,
        /// <summary>
        /// Supervised output point.
        /// </summary>
        Supervised,
        /// <summary>
        /// Analog input point.
        /// </summary>
        AnalogInput,
        /// <summary>
        /// Analog output point.
        /// </summary>
        AnalogOutput,
        /// <summary>
        /// Text output point.
        /// </summary>
        Text,
        /// <summary>
        /// Date input/output point.
        /// </summary>
        Date,
        /// <summary>
        /// CCTV camera output point.
        /// </summary>
        Camera,
        /// <summary>
        /// CCTV/VCR playback output point.
        /// </summary>
        Monitor,
        /// <summary>
        /// Digital video (VCR) recording output point.
        /// </summary>
        DVR,
        /// <summary>
        /// Other output point.
        /// </summary>
        Other,

        // Fusion extensions.

        SubPanel,
        /// <summary>
        /// Peripheral takes the implicit value 14 and SubPanel 13. Both follow Other (12), so the
        /// point types 0 to 12 keep their values, and new members belong after Peripheral for the
        /// same reason. Numbers here also differ from same-named members of DNAHardwareType. Camera
        /// is 9 here but 31 there, and DVR is 11 here but 10 there, so a value has to be converted
        /// by name between the two.
        /// </summary>
        Peripheral
    }
                                
    /// <summary>
    /// Enumeration of the reader input extensions.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNAReaderType
    {
        /// <summary>
        /// A normal reader.
        /// </summary>
        Normal,
        /// <summary>
        /// A normal reader with a common keypad (single pulse).
        /// </summary>
        Keypad,
        /// <summary>
        /// A normal reader with a common binary coded decimal keypad (4-bit).
        /// </summary>
        TextKeypad
    }
                                                        
    /// <summary>
    /// Enumeration of the SSP peripheral security levels.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNASecurityLevel
    {
        /// <summary>
        /// Normal security.
        /// </summary>
        Normal,
        /// <summary>
        /// No threat check on exit or entry IN/OUT.
        /// </summary>
        Low,
        /// <summary>
        /// Threat check on exit only IN. (Most common level is for front door exit IN port).
        /// </summary>
        Medium,
        /// <summary>
        /// Threat check on exit and entry IN. (Most common level is for front door exit OUT port).
        /// </summary>
        High
    }
                                                
    /// <summary>
    /// Enumeration of the site connection types.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNASiteConnectionType 
    {
        /// <summary>
        /// Remote site (RDU).
        /// </summary>
        Remote, 
        /// <summary>
        /// Local site (RIU).
        /// </summary>
        Local
    } 
            
    /// <summary>
    /// Enumeration of the time schedule control modes.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNATimeScheduleControl
    {
        /// <summary>
        /// Temporary clear mode, off/tampered until the next scheduled off time.
        /// </summary>
        TemporaryClear,
        /// <summary>
        /// Temporary set mode, on/normal until the next scheduled on time.
        /// </summary>
        TemporarySet,
        /// <summary>
        /// Override clear mode, off/tampered for all time.
        /// </summary>
        OverrideClear,
        /// <summary>
        /// Override set mode, on/normal for all time.
        /// </summary>
        OverrideSet,
        /// <summary>
        /// Return to normal scheduled mode of operation, follow all normal on/off times.
        /// </summary>
        ReturnToNormal,
        /// <summary>
        /// Refresh the hardware controller time schedule.
        /// </summary>
        Refresh
    }
                                                        
    /// <summary>
    /// Enumeration of the timer ON/OFF control modes.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DNATimeScheduleMode
    {
        /// <summary>
        /// Time schedule output is off (the time is outside the times specified in the schedule).
        /// </summary>
        Off,
        /// <summary>
        /// Time schedule output is on (the time is within the times specified in the schedule).
        /// </summary>
        On,
        /// <summary>
        /// Time schedule is in scan mode, the normal state is on, and when an invalid card is presented, 
        /// it inverts to off.
        /// </summary>
        Scan
    }
                                                        
    /// <summary>
    /// Enumeration of the direct control methods.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum DirectControl
    {
        /// <summary>
        /// Add one or more card readers to the list of direct cards.
        /// </summary>
        Add,
        /// <summary>
        /// Remove one or more card readers from the list of direct cards.
        /// </summary>
        Remove,
        /// <summary>
        /// Update the list of direct cards for one or more card readers from the hardware database.
        /// </summary>
        Update,
        /// <summary>
        /// None.
        /// </summary>
        None
    }
    
    /// <summary>
    /// Unlike the other enums in this file, every member here has an explicit value. Reordering the
    /// list does not change the numbers, but editing a number does, and any stored or transmitted
    /// value then reads as a different event type. The values run contiguously from 1 to 15, so a
    /// range check of 1 to 15 accepts exactly the named members. Nothing is assigned 0, which is
    /// what default(EventTypes) and an unassigned field hold. Such a value prints as "0" and
    /// Enum.IsDefined reports false for it. Casting any other integer, such as 16, also succeeds
    /// without error and yields an unnamed value.
    /// </summary>
    public enum EventTypes
    {
        /// <summary>
        /// Door is 1 here but 4 in DNAAutoType and 9 in DNAHardwareType. The names match but the
        /// numbers do not.
        /// </summary>
        Door = 1,
        /// <summary>
        /// Arm is 2 here, while DNAControlMPG.Arm and DNAMPGMaskType.Arm are both 1.
        /// </summary>
        Arm = 2,
        /// <summary>
        /// Disarm is 3 here and 2 in DNAControlMPG, so a DNAControlMPG value cast to this type
        /// names a different operation.
        /// </summary>
        Disarm = 3,
        Secure = 4,
        /// <summary>
        /// Alarms is 5 here but 1 in DNAAlarmNotification, where 5 is ReturnToNormal.
        /// </summary>
        Alarms = 5,
        /// <summary>
        /// Comm is 6 here but 1 in DNAEventFilter, which numbers from 0 and has no matching member
        /// for most of these names. Casting a DNAEventFilter value to this type gives an unrelated
        /// event type: DNAEventFilter.Comm (1) becomes Door, and DNAEventFilter.Access (0) becomes
        /// the unnamed value 0.
        /// </summary>
        Comm = 6,
        Areas = 7,
        Mpg = 8,
        /// <summary>
        /// Time is 9 here but 1 in CommandCode, so the two cannot be exchanged by number.
        /// </summary>
        Time = 9,
        Asset = 10,
        TransOk = 11,
        Trans = 12,
        /// <summary>
        /// Mode is 13. Cast to DNAHardwareState, 13 is Closed, not one of Mode1 to Mode8, which are
        /// 14 to 21.
        /// </summary>
        Mode = 13,
        User = 14,
        /// <summary>
        /// Other is the highest value, 15. By contrast, DNAAutoType.Other is 5, DNADoorType.Other
        /// is 6 and DNAPointTypes.Other is 12. Adding a new event type as 16 keeps the values
        /// contiguous, widening the valid range to 1 to 16.
        /// </summary>
        Other = 15
    }
}
