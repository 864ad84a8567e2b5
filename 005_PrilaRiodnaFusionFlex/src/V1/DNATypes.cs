/*
 * Declares the V1 data classes carried by the Flex XML-RPC service, plus empty marker interfaces
 * for its synchronous and asynchronous proxies. Each class with members keeps every value in a
 * private double-underscore field behind a virtual property. That property's setter compares with
 * != and calls ComplexType.TriggerPropertyChanged with the property's own name, and it does so
 * only when the value changes. XML-RPC.NET matches struct members to the public property names,
 * while BinaryFormatter records the private field names, so renaming either one changes a
 * serialized form. XmlRpcMissingMapping(Ignore) lets a reply leave members out, and those
 * properties then keep their type defaults.
 */
namespace PrilaRio.dnaFusion.Flex.V1
{
    using System;
    using System.Reflection;

    using CookComputing.XmlRpc;

    using PrilaRio.dnaFusion.Flex.Common;

    /// <summary>
    /// Marks a synchronous Flex V1 service interface.
    /// </summary>
    public interface IFlexV1_Base
    {
    }

    /// <summary>
    /// Marks an asynchronous Flex V1 service interface.
    /// </summary>
    public interface IFlexV1_Base_Async
    {
    }

    /// <summary>
    /// Base of the hardware data classes.
    /// </summary>
    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNAHardware : ComplexType
    {
    }

    /// <summary>
    /// Base of the other DNA data classes.
    /// </summary>
    [Serializable]
    [Obfuscation(Exclude = true)]
    public class BaseDnaStruct : ComplexType
    {
    }

    /// <summary>
    /// What PendingAlarm does with the alarm: mark it pending or clear the mark.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum PendingAlarm
    {
        /// <summary>
        /// Set is 0 and Clear is 1 by declaration order. Any integer form of these values depends
        /// on that order, so a new member belongs after Clear.
        /// </summary>
        Set,
        Clear
    }

    /// <summary>
    /// What Subscribe asks the server to push.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public enum SubscribeTo
    {
    }

    /// <summary>
    /// The answer to FlexV1_Operator.Validate.
    /// </summary>
    [Serializable]
    [Obfuscation(Exclude = true)]
    [XmlRpcMissingMapping(MappingAction.Ignore)]
    public class OperatorValidationResult : ComplexType
    {
        /// <summary>
        /// Starts false, so a reply with no Valid member leaves Valid false without raising
        /// PropertyChanged.
        /// </summary>
        bool __Valid;
        string __Message;
        /// <summary>
        /// A setter raises nothing when the value is unchanged. On a new object, Valid = false is
        /// silent, while Valid = true raises PropertyChanged("Valid") once.
        /// </summary>
        public virtual bool Valid { get { return __Valid; } set { if (__Valid != value) { __Valid = value; TriggerPropertyChanged("Valid"); } } }
        /// <summary>
        /// For strings, != compares contents, so assigning an equal string built elsewhere raises
        /// no event. Null and the empty string differ, so changing one to the other does raise an
        /// event.
        /// </summary>
        public virtual string Message { get { return __Message; } set { if (__Message != value) { __Message = value; TriggerPropertyChanged("Message"); } } }
    }

    /// <summary>
    /// An entry of a lookup list: an id and its name.
    /// </summary>
    [Serializable]
    [Obfuscation(Exclude = true)]
    [XmlRpcMissingMapping(MappingAction.Ignore)]
    public class TypeRecord : ComplexType
    {
        /// <summary>
        /// Defaults to 0, so an entry whose ID member is absent cannot be told apart from one whose
        /// ID really is 0.
        /// </summary>
        int __ID;
        string __Name;
        /// <summary>
        /// The string given to TriggerPropertyChanged must match the property name exactly, because
        /// INotifyPropertyChanged listeners pick out the property by that name.
        /// </summary>
        public virtual int ID { get { return __ID; } set { if (__ID != value) { __ID = value; TriggerPropertyChanged("ID"); } } }
        public virtual string Name { get { return __Name; } set { if (__Name != value) { __Name = value; TriggerPropertyChanged("Name"); } } }
    }

    /// <summary>
    /// A named setting.
    /// </summary>
    [Serializable]
    [Obfuscation(Exclude = true)]
    [XmlRpcMissingMapping(MappingAction.Ignore)]
    public class NameValue : ComplexType
    {
        string __Name;
        string __Value;
        /// <summary>
        /// Name and Value are both plain strings. A numeric setting arrives in Value as text such
        /// as "30" and is not parsed here.
        /// </summary>
        public virtual string Name { get { return __Name; } set { if (__Name != value) { __Name = value; TriggerPropertyChanged("Name"); } } }
        public virtual string Value { get { return __Value; } set { if (__Value != value) { __Value = value; TriggerPropertyChanged("Value"); } } }
    }

    /// <summary>
    /// A door, addressed by site, controller and door number, or by its packed address.
    /// </summary>
    [Serializable]
    [Obfuscation(Exclude = true)]
    [XmlRpcMissingMapping(MappingAction.Ignore)]
    public class DNADoor : ComplexType
    {
        /// <summary>
        /// Site, Controller and Door are separate ints. No code here keeps them in step with
        /// PackedAddress, so changing Site leaves PackedAddress as it was.
        /// </summary>
        int __Site;
        int __Controller;
        int __Door;
        string __Description;
        /// <summary>
        /// Held in 64 bits, unlike the 32-bit address parts beside it.
        /// </summary>
        long __PackedAddress;
        /// <summary>
        /// Each setter raises its own name. Setting Site, Controller and Door to 1, 2 and 3 on a
        /// new object raises three PropertyChanged events, in that order.
        /// </summary>
        public virtual int Site { get { return __Site; } set { if (__Site != value) { __Site = value; TriggerPropertyChanged("Site"); } } }
        public virtual int Controller { get { return __Controller; } set { if (__Controller != value) { __Controller = value; TriggerPropertyChanged("Controller"); } } }
        public virtual int Door { get { return __Door; } set { if (__Door != value) { __Door = value; TriggerPropertyChanged("Door"); } } }
        public virtual string Description { get { return __Description; } set { if (__Description != value) { __Description = value; TriggerPropertyChanged("Description"); } } }
        /// <summary>
        /// DNADoor does not override Equals, so two doors with identical values are still different
        /// objects for Equals and for collections.
        /// </summary>
        public virtual long PackedAddress { get { return __PackedAddress; } set { if (__PackedAddress != value) { __PackedAddress = value; TriggerPropertyChanged("PackedAddress"); } } }
    }

    /// <summary>
    /// A controller of a site.
    /// </summary>
    [Serializable]
    [Obfuscation(Exclude = true)]
    [XmlRpcMissingMapping(MappingAction.Ignore)]
    public class DNAController : ComplexType
    {
        /// <summary>
        /// Neither value is checked for range, so negative or zero numbers are stored as given.
        /// </summary>
        int __Site;
        int __Controller;
        string __Description;
        public virtual int Site { get { return __Site; } set { if (__Site != value) { __Site = value; TriggerPropertyChanged("Site"); } } }
        public virtual int Controller { get { return __Controller; } set { if (__Controller != value) { __Controller = value; TriggerPropertyChanged("Controller"); } } }
        public virtual string Description { get { return __Description; } set { if (__Description != value) { __Description = value; TriggerPropertyChanged("Description"); } } }
    }

    /// <summary>
    /// The live status of a piece of hardware, by its packed address.
    /// </summary>
    [Serializable]
    [Obfuscation(Exclude = true)]
    [XmlRpcMissingMapping(MappingAction.Ignore)]
    public class DNAStatus : ComplexType
    {
        long __PackedAddress;
        string __Description;
        DNADoorMode __DoorMode;
        /// <summary>
        /// DateTime.MinValue until it is set, and also when a reply lacks the member.
        /// </summary>
        DateTime __LastUpdate;
        public virtual long PackedAddress { get { return __PackedAddress; } set { if (__PackedAddress != value) { __PackedAddress = value; TriggerPropertyChanged("PackedAddress"); } } }
        public virtual string Description { get { return __Description; } set { if (__Description != value) { __Description = value; TriggerPropertyChanged("Description"); } } }
        /// <summary>
        /// Makes DoorMode cross the wire as the name of the enum member rather than as its number.
        /// </summary>
        [XmlRpcEnumMapping(EnumMapping.String)]
        public virtual DNADoorMode DoorMode { get { return __DoorMode; } set { if (__DoorMode != value) { __DoorMode = value; TriggerPropertyChanged("DoorMode"); } } }
        /// <summary>
        /// DateTime equality compares ticks only. A new LastUpdate that differs just in Kind, local
        /// versus UTC, counts as unchanged and raises no event.
        /// </summary>
        public virtual DateTime LastUpdate { get { return __LastUpdate; } set { if (__LastUpdate != value) { __LastUpdate = value; TriggerPropertyChanged("LastUpdate"); } } }
    }

    /// <summary>
    /// A current alarm; PendingAlarm marks it pending with a dispatch text.
    /// </summary>
    [Serializable]
    [Obfuscation(Exclude = true)]
    [XmlRpcMissingMapping(MappingAction.Ignore)]
    public class DNAFusionAlarm : ComplexType
    {
        int __AlarmID;
        string __Description;
        /// <summary>
        /// Pending and DispatchText are independent fields. Setting Pending to false leaves
        /// DispatchText as it was.
        /// </summary>
        bool __Pending;
        string __DispatchText;
        public virtual int AlarmID { get { return __AlarmID; } set { if (__AlarmID != value) { __AlarmID = value; TriggerPropertyChanged("AlarmID"); } } }
        public virtual string Description { get { return __Description; } set { if (__Description != value) { __Description = value; TriggerPropertyChanged("Description"); } } }
        public virtual bool Pending { get { return __Pending; } set { if (__Pending != value) { __Pending = value; TriggerPropertyChanged("Pending"); } } }
        /// <summary>
        /// Null until it is set. Clearing it to null raises PropertyChanged("DispatchText") only if
        /// it held text before.
        /// </summary>
        public virtual string DispatchText { get { return __DispatchText; } set { if (__DispatchText != value) { __DispatchText = value; TriggerPropertyChanged("DispatchText"); } } }
    }

    /// <summary>
    /// An event sent to the server (SendEvent).
    /// </summary>
    [Serializable]
    [Obfuscation(Exclude = true)]
    [XmlRpcMissingMapping(MappingAction.Ignore)]
    public class DNASendEvent : ComplexType
    {
        /// <summary>
        /// Has the same three members as DNAController but is a separate type. XML-RPC.NET maps
        /// each by its own properties, and neither converts to the other.
        /// </summary>
        int __Site;
        int __Controller;
        string __Description;
        public virtual int Site { get { return __Site; } set { if (__Site != value) { __Site = value; TriggerPropertyChanged("Site"); } } }
        public virtual int Controller { get { return __Controller; } set { if (__Controller != value) { __Controller = value; TriggerPropertyChanged("Controller"); } } }
        public virtual string Description { get { return __Description; } set { if (__Description != value) { __Description = value; TriggerPropertyChanged("Description"); } } }
    }

    /// <summary>
    /// An event of the event feed (FlexV1_Events.Get).
    /// </summary>
    [Serializable]
    [Obfuscation(Exclude = true)]
    [XmlRpcMissingMapping(MappingAction.Ignore)]
    public class DNAFusionEvent : ComplexType
    {
        /// <summary>
        /// A long, so ids above Int32.MaxValue (2147483647) still fit.
        /// </summary>
        long __EventID;
        DateTime __EventTime;
        string __Description;
        public virtual long EventID { get { return __EventID; } set { if (__EventID != value) { __EventID = value; TriggerPropertyChanged("EventID"); } } }
        public virtual DateTime EventTime { get { return __EventTime; } set { if (__EventTime != value) { __EventTime = value; TriggerPropertyChanged("EventTime"); } } }
        /// <summary>
        /// Description is the only text an event carries here, and it stays null when the reply
        /// omits it.
        /// </summary>
        public virtual string Description { get { return __Description; } set { if (__Description != value) { __Description = value; TriggerPropertyChanged("Description"); } } }
    }

    /// <summary>
    /// A personnel record.
    /// </summary>
    [Serializable]
    [Obfuscation(Exclude = true)]
    [XmlRpcMissingMapping(MappingAction.Ignore)]
    public class DNAPerson : ComplexType
    {
        int __UserID;
        string __FirstName;
        string __LastName;
        /// <summary>
        /// An XML-RPC base64 value is mapped to this byte array by XML-RPC.NET.
        /// </summary>
        byte[] __Photo;
        public virtual int UserID { get { return __UserID; } set { if (__UserID != value) { __UserID = value; TriggerPropertyChanged("UserID"); } } }
        public virtual string FirstName { get { return __FirstName; } set { if (__FirstName != value) { __FirstName = value; TriggerPropertyChanged("FirstName"); } } }
        public virtual string LastName { get { return __LastName; } set { if (__LastName != value) { __LastName = value; TriggerPropertyChanged("LastName"); } } }
        /// <summary>
        /// For arrays, != compares references. Assigning a new array with the same bytes still
        /// raises PropertyChanged("Photo"), while changing bytes inside the current array raises
        /// nothing.
        /// </summary>
        public virtual byte[] Photo { get { return __Photo; } set { if (__Photo != value) { __Photo = value; TriggerPropertyChanged("Photo"); } } }
    }

    /// <summary>
    /// A credential (card) of a person.
    /// </summary>
    [Serializable]
    [Obfuscation(Exclude = true)]
    [XmlRpcMissingMapping(MappingAction.Ignore)]
    public class DNACredential : ComplexType
    {
        int __CredentialID;
        int __UserID;
        /// <summary>
        /// A string, so a card number such as "00123" keeps its leading zeros, which an int would
        /// drop.
        /// </summary>
        string __CardNumber;
        bool __Active;
        public virtual int CredentialID { get { return __CredentialID; } set { if (__CredentialID != value) { __CredentialID = value; TriggerPropertyChanged("CredentialID"); } } }
        public virtual int UserID { get { return __UserID; } set { if (__UserID != value) { __UserID = value; TriggerPropertyChanged("UserID"); } } }
        public virtual string CardNumber { get { return __CardNumber; } set { if (__CardNumber != value) { __CardNumber = value; TriggerPropertyChanged("CardNumber"); } } }
        /// <summary>
        /// Starts false, so a credential built here is inactive until Active is set to true, which
        /// raises PropertyChanged("Active").
        /// </summary>
        public virtual bool Active { get { return __Active; } set { if (__Active != value) { __Active = value; TriggerPropertyChanged("Active"); } } }
    }

    /// <summary>
    /// An access level of a controller.
    /// </summary>
    [Serializable]
    [Obfuscation(Exclude = true)]
    [XmlRpcMissingMapping(MappingAction.Ignore)]
    public class DNAAccessLevel : ComplexType
    {
        int __Site;
        int __Controller;
        /// <summary>
        /// Stored next to Site and Controller, so level 5 on controller 1 and level 5 on controller
        /// 2 are separate records.
        /// </summary>
        int __AccessLevel;
        string __Description;
        public virtual int Site { get { return __Site; } set { if (__Site != value) { __Site = value; TriggerPropertyChanged("Site"); } } }
        public virtual int Controller { get { return __Controller; } set { if (__Controller != value) { __Controller = value; TriggerPropertyChanged("Controller"); } } }
        public virtual int AccessLevel { get { return __AccessLevel; } set { if (__AccessLevel != value) { __AccessLevel = value; TriggerPropertyChanged("AccessLevel"); } } }
        public virtual string Description { get { return __Description; } set { if (__Description != value) { __Description = value; TriggerPropertyChanged("Description"); } } }
    }

    /// <summary>
    /// An access level assigned to a credential.
    /// </summary>
    [Serializable]
    [Obfuscation(Exclude = true)]
    [XmlRpcMissingMapping(MappingAction.Ignore)]
    public class DNACardAccessLevel : ComplexType
    {
        /// <summary>
        /// Joins a credential to a level by CredentialID plus the same Site, Controller and
        /// AccessLevel triple that DNAAccessLevel holds. It has no description.
        /// </summary>
        int __CredentialID;
        int __Site;
        int __Controller;
        int __AccessLevel;
        public virtual int CredentialID { get { return __CredentialID; } set { if (__CredentialID != value) { __CredentialID = value; TriggerPropertyChanged("CredentialID"); } } }
        public virtual int Site { get { return __Site; } set { if (__Site != value) { __Site = value; TriggerPropertyChanged("Site"); } } }
        public virtual int Controller { get { return __Controller; } set { if (__Controller != value) { __Controller = value; TriggerPropertyChanged("Controller"); } } }
        public virtual int AccessLevel { get { return __AccessLevel; } set { if (__AccessLevel != value) { __AccessLevel = value; TriggerPropertyChanged("AccessLevel"); } } }
    }

    /// <summary>
    /// An entry of a trace history.
    /// </summary>
    [Serializable]
    [Obfuscation(Exclude = true)]
    [XmlRpcMissingMapping(MappingAction.Ignore)]
    public class DNATraceHistory : ComplexType
    {
        /// <summary>
        /// An entry has only a time and a text, with no id, so two entries with the same time and
        /// text are equal in content.
        /// </summary>
        DateTime __EventTime;
        string __Description;
        public virtual DateTime EventTime { get { return __EventTime; } set { if (__EventTime != value) { __EventTime = value; TriggerPropertyChanged("EventTime"); } } }
        public virtual string Description { get { return __Description; } set { if (__Description != value) { __Description = value; TriggerPropertyChanged("Description"); } } }
    }

    // Data classes whose members no caller here sets or reads; a reply's members are ignored.

    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNAAccessArea : ComplexType
    {
    }

    /// <summary>
    /// Like every empty class from here on, it derives from ComplexType directly rather than from
    /// DNAHardware or BaseDnaStruct. It has no setter, so PropertyChanged is never raised on it.
    /// </summary>
    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNAAccessLevelGroup : ComplexType
    {
    }

    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNAAccessLevelGroupMember : ComplexType
    {
    }

    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNAAccessLevelMember : ComplexType
    {
    }

    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNACardMode : ComplexType
    {
    }

    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNACompanyInfo : ComplexType
    {
    }

    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNADeletedCredential : ComplexType
    {
    }

    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNADeletedPerson : ComplexType
    {
    }

    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNAElevator : ComplexType
    {
    }

    /// <summary>
    /// Still marked Serializable, so BinaryFormatter can write an instance. With no fields of its
    /// own, only ComplexType's state is written, and the event field is excluded there.
    /// </summary>
    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNAEventDescription : ComplexType
    {
    }

    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNAFloor : ComplexType
    {
    }

    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNAGroupMember : ComplexType
    {
    }

    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNAHasAccessTo : ComplexType
    {
    }

    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNAMacro : ComplexType
    {
    }

    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNAMonitorPointGroup : ComplexType
    {
    }

    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNAMonitorPointGroupPoints : ComplexType
    {
    }

    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNANonUse : ComplexType
    {
    }

    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNAPersonnelGroup : ComplexType
    {
    }

    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNAPoints : ComplexType
    {
    }

    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNASiteDriver : ComplexType
    {
    }

    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNASubController : ComplexType
    {
    }

    [Serializable]
    [Obfuscation(Exclude = true)]
    public class DNATimeInterval : ComplexType
    {
    }

    [Serializable]
    [Obfuscation(Exclude = true)]
    public class WhoDoesNotHaveAccessToDoor : ComplexType
    {
    }

    [Serializable]
    [Obfuscation(Exclude = true)]
    public class WhoHasAccessToDoor : ComplexType
    {
    }
}
