/*
 * A client proxy for an XML-RPC service, in which each remote operation appears as a blocking
 * method plus a Begin/End pair for asynchronous use. Each blocking method packs its arguments into
 * an object array, in declaration order, and passes it with its own C# name to the inherited
 * Invoke. The XmlRpcMethod attribute on that method supplies the dotted remote name. Each Begin
 * method hands the same name and array to BeginInvoke with the caller's callback and state, and
 * the matching End method must later get the IAsyncResult that Begin returned. The class keeps no
 * fields of its own, and apiKey is always the first value sent.
 */
using System;
using System.Reflection;
using CookComputing.XmlRpc;
using System.Xml.Serialization;

namespace PrilaRio.dnaFusion.Flex.V1 {
    /// <summary>
    /// Declares the remote surface only: no method here validates or changes its arguments, so any
    /// checking happens in FlexV1_Base or on the server.
    /// </summary>
    [System.Reflection.Obfuscation(Exclude=true)]
    public class FlexV1_DNAFusion : FlexV1_Base {
        /// <summary>
        /// Both constants are compile-time values, so assemblies that read them embed the text when
        /// they are built and keep the old text after a change here until they are rebuilt.
        /// </summary>
        [NonSerialized]
        public const string FlexVersion = "1.22";
        [NonSerialized]
        public const string FlexLibrary = "PrilaRio.dnaFusion.Flex.V1";
        
        /// <summary>
        /// With EnumMapping.String, XML-RPC.NET sends enum arguments such as CommandCode as their
        /// member names rather than as integers, so renaming an enum member changes what the server
        /// receives.
        /// </summary>
        [XmlRpcEnumMapping(EnumMapping.String)]
        [XmlRpcMethod("FlexV1_DNAFusion.AddDNADownload")]
        public virtual void AddDNADownload(string apiKey, int ASite, CommandCode ACommand, string AParameter, long AObjectID, int AController, int ASubController, int APoint, int ASpare, string AAuditText) {
            // XML-RPC parameters are positional, so this array order is the wire order: reordering
            // entries, or the method's parameters, shifts every later value into the wrong slot on
            // the server.
            Invoke(this, "AddDNADownload", new object[] {
                    apiKey,
                    ASite,
                    ACommand,
                    AParameter,
                    AObjectID,
                    AController,
                    ASubController,
                    APoint,
                    ASpare,
                    AAuditText});
        }
        
        /// <summary>
        /// Starts the same call without blocking. The name string is the C# method name rather than
        /// the dotted remote name, and the array repeats the blocking version's order so both paths
        /// send identical parameters.
        /// </summary>
        public virtual System.IAsyncResult BeginAddDNADownload(string apiKey, int ASite, CommandCode ACommand, string AParameter, long AObjectID, int AController, int ASubController, int APoint, int ASpare, string AAuditText, System.AsyncCallback __Callback, object __UserData) {
            return BeginInvoke("AddDNADownload", new object[] {
                    apiKey,
                    ASite,
                    ACommand,
                    AParameter,
                    AObjectID,
                    AController,
                    ASubController,
                    APoint,
                    ASpare,
                    AAuditText}, this, __Callback, __UserData );
        }

        /// <summary>
        /// Finishes a call started by BeginAddDNADownload and needs that call's IAsyncResult. It
        /// returns nothing because the remote method yields no value.
        /// </summary>
        public virtual void EndAddDNADownload(System.IAsyncResult asyncResult) {
            EndInvoke(asyncResult);
        }
        
        /// <summary>
        /// The two attributes appear in the other order here, which makes no difference. The
        /// mapping makes the DNADoorAlarm argument go out by name, while the bool AMask travels as
        /// an XML-RPC boolean.
        /// </summary>
        [XmlRpcMethod("FlexV1_DNAFusion.ControlDoorMask")]
        [XmlRpcEnumMapping(EnumMapping.String)]
        public virtual void ControlDoorMask(string apiKey, int ASite, int AController, int ADoor, DNADoorAlarm AAlarm, bool AMask) {
            Invoke(this, "ControlDoorMask", new object[] {
                    apiKey,
                    ASite,
                    AController,
                    ADoor,
                    AAlarm,
                    AMask});
        }
        
        /// <summary>
        /// The asynchronous form of ControlDoorMask. Keep its parameter list and array in step with
        /// the blocking method whenever either one changes.
        /// </summary>
        public virtual System.IAsyncResult BeginControlDoorMask(string apiKey, int ASite, int AController, int ADoor, DNADoorAlarm AAlarm, bool AMask, System.AsyncCallback __Callback, object __UserData) {
            return BeginInvoke("ControlDoorMask", new object[] {
                    apiKey,
                    ASite,
                    AController,
                    ADoor,
                    AAlarm,
                    AMask}, this, __Callback, __UserData );
        }

        /// <summary>
        /// Pairs with BeginControlDoorMask and takes the IAsyncResult it returned.
        /// </summary>
        public virtual void EndControlDoorMask(System.IAsyncResult asyncResult) {
            EndInvoke(asyncResult);
        }
        
        /// <summary>
        /// Under the string mapping, the DNADoorMode value is sent as its member name.
        /// </summary>
        [XmlRpcEnumMapping(EnumMapping.String)]
        [XmlRpcMethod("FlexV1_DNAFusion.ControlDoorMode")]
        public virtual void ControlDoorMode(string apiKey, int ASite, int AController, int ADoor, DNADoorMode ADoorMode) {
            Invoke(this, "ControlDoorMode", new object[] {
                    apiKey,
                    ASite,
                    AController,
                    ADoor,
                    ADoorMode});
        }
        
        public virtual System.IAsyncResult BeginControlDoorMode(string apiKey, int ASite, int AController, int ADoor, DNADoorMode ADoorMode, System.AsyncCallback __Callback, object __UserData) {
            return BeginInvoke("ControlDoorMode", new object[] {
                    apiKey,
                    ASite,
                    AController,
                    ADoor,
                    ADoorMode}, this, __Callback, __UserData );
        }

        public virtual void EndControlDoorMode(System.IAsyncResult asyncResult) {
            EndInvoke(asyncResult);
        }
        
        /// <summary>
        /// This call reuses the DNADoorMode enum for an elevator, so elevator modes are sent with
        /// the same member names as door modes.
        /// </summary>
        [XmlRpcEnumMapping(EnumMapping.String)]
        [XmlRpcMethod("FlexV1_DNAFusion.ControlElevatorMode")]
        public virtual void ControlElevatorMode(string apiKey, int ASite, int AController, int AElevator, DNADoorMode AMode) {
            Invoke(this, "ControlElevatorMode", new object[] {
                    apiKey,
                    ASite,
                    AController,
                    AElevator,
                    AMode});
        }
        
        /// <summary>
        /// Begin half of ControlElevatorMode, with the same five values in the same order.
        /// </summary>
        public virtual System.IAsyncResult BeginControlElevatorMode(string apiKey, int ASite, int AController, int AElevator, DNADoorMode AMode, System.AsyncCallback __Callback, object __UserData) {
            return BeginInvoke("ControlElevatorMode", new object[] {
                    apiKey,
                    ASite,
                    AController,
                    AElevator,
                    AMode}, this, __Callback, __UserData );
        }

        public virtual void EndControlElevatorMode(System.IAsyncResult asyncResult) {
            EndInvoke(asyncResult);
        }
        
        /// <summary>
        /// The parameters use lower-case names here, but names never reach the wire, and only the
        /// positions of site, controller, group ID and DNAControlPMG's member name matter.
        /// </summary>
        [XmlRpcEnumMapping(EnumMapping.String)]
        [XmlRpcMethod("FlexV1_DNAFusion.ControlMPG")]
        public virtual void ControlMPG(string apiKey, int site, int controller, int monitorPointGroupID, DNAControlMPG controlMode) {
            Invoke(this, "ControlMPG", new object[] {
                    apiKey,
                    site,
                    controller,
                    monitorPointGroupID,
                    controlMode});
        }
        
        /// <summary>
        /// Begin half of ControlMPG. The callback and state come after the value array and are not
        /// sent to the server.
        /// </summary>
        public virtual System.IAsyncResult BeginControlMPG(string apiKey, int site, int controller, int monitorPointGroupID, DNAControlMPG controlMode, System.AsyncCallback __Callback, object __UserData) {
            return BeginInvoke("ControlMPG", new object[] {
                    apiKey,
                    site,
                    controller,
                    monitorPointGroupID,
                    controlMode}, this, __Callback, __UserData );
        }

        public virtual void EndControlMPG(System.IAsyncResult asyncResult) {
            EndInvoke(asyncResult);
        }
        
        /// <summary>
        /// There is no enum-mapping attribute here, and none of these parameters is an enum, so
        /// every value goes out as a string, int or boolean.
        /// </summary>
        [XmlRpcMethod("FlexV1_DNAFusion.ControlPointMask")]
        public virtual void ControlPointMask(string apiKey, int ASite, int AController, int ASubcontroller, int APoint, bool AMask) {
            Invoke(this, "ControlPointMask", new object[] {
                    apiKey,
                    ASite,
                    AController,
                    ASubcontroller,
                    APoint,
                    AMask});
        }
        
        /// <summary>
        /// The asynchronous form of ControlPointMask, with the same six values in the same order.
        /// </summary>
        public virtual System.IAsyncResult BeginControlPointMask(string apiKey, int ASite, int AController, int ASubcontroller, int APoint, bool AMask, System.AsyncCallback __Callback, object __UserData) {
            return BeginInvoke("ControlPointMask", new object[] {
                    apiKey,
                    ASite,
                    AController,
                    ASubcontroller,
                    APoint,
                    AMask}, this, __Callback, __UserData );
        }

        public virtual void EndControlPointMask(System.IAsyncResult asyncResult) {
            EndInvoke(asyncResult);
        }
        
        /// <summary>
        /// The DNAControlPointMode argument is sent by member name under the string mapping.
        /// </summary>
        [XmlRpcMethod("FlexV1_DNAFusion.ControlPointMode")]
        [XmlRpcEnumMapping(EnumMapping.String)]
        public virtual void ControlPointMode(string apiKey, int ASite, int AController, int ASubcontroller, int APoint, DNAControlPointMode AMode) {
            Invoke(this, "ControlPointMode", new object[] {
                    apiKey,
                    ASite,
                    AController,
                    ASubcontroller,
                    APoint,
                    AMode});
        }
        
        /// <summary>
        /// Begin half of ControlPointMode, keeping the blocking method's value order.
        /// </summary>
        public virtual System.IAsyncResult BeginControlPointMode(string apiKey, int ASite, int AController, int ASubcontroller, int APoint, DNAControlPointMode AMode, System.AsyncCallback __Callback, object __UserData) {
            return BeginInvoke("ControlPointMode", new object[] {
                    apiKey,
                    ASite,
                    AController,
                    ASubcontroller,
                    APoint,
                    AMode}, this, __Callback, __UserData );
        }

        public virtual void EndControlPointMode(System.IAsyncResult asyncResult) {
            EndInvoke(asyncResult);
        }
        
        /// <summary>
        /// The DNATimeScheduleControl argument is sent by member name under the string mapping.
        /// </summary>
        [XmlRpcEnumMapping(EnumMapping.String)]
        [XmlRpcMethod("FlexV1_DNAFusion.ControlTimeSchedule")]
        public virtual void ControlTimeSchedule(string apiKey, int ASite, int AController, int ATimeSchedule, DNATimeScheduleControl AMode) {
            Invoke(this, "ControlTimeSchedule", new object[] {
                    apiKey,
                    ASite,
                    AController,
                    ATimeSchedule,
                    AMode});
        }
        
        /// <summary>
        /// Begin half of ControlTimeSchedule.
        /// </summary>
        public virtual System.IAsyncResult BeginControlTimeSchedule(string apiKey, int ASite, int AController, int ATimeSchedule, DNATimeScheduleControl AMode, System.AsyncCallback __Callback, object __UserData) {
            return BeginInvoke("ControlTimeSchedule", new object[] {
                    apiKey,
                    ASite,
                    AController,
                    ATimeSchedule,
                    AMode}, this, __Callback, __UserData );
        }

        public virtual void EndControlTimeSchedule(System.IAsyncResult asyncResult) {
            EndInvoke(asyncResult);
        }
        
        /// <summary>
        /// Sends 24 positional values, including two enums, DirectControl and CommandCode, sent by
        /// name. ADNAVariable1 to ADNAVariable9 fill entries 10 to 18 of the 24, so inserting a
        /// parameter ahead of them moves all nine. The two DateTime values travel as XML-RPC
        /// dateTime.iso8601, which holds no time zone, so their DateTimeKind is not sent.
        /// </summary>
        [XmlRpcEnumMapping(EnumMapping.String)]
        [XmlRpcMethod("FlexV1_DNAFusion.DirectCommand")]
        public virtual void DirectCommand(string apiKey, DirectControl AControl, int AHardwareControlID, int ADNASite, int ADNASSP, int ACommandOrder, CommandCode ADNACommand, int ADNAStation, int AVariableQty, int ADNAVariable1, int ADNAVariable2, int ADNAVariable3, int ADNAVariable4, int ADNAVariable5, int ADNAVariable6, int ADNAVariable7, int ADNAVariable8, int ADNAVariable9, DateTime ADateSent, DateTime ADateRequested, string ADNAStringData, int ADNAStatus, string AAuditText, long AKeyNumber) {
            Invoke(this, "DirectCommand", new object[] {
                    apiKey,
                    AControl,
                    AHardwareControlID,
                    ADNASite,
                    ADNASSP,
                    ACommandOrder,
                    ADNACommand,
                    ADNAStation,
                    AVariableQty,
                    ADNAVariable1,
                    ADNAVariable2,
                    ADNAVariable3,
                    ADNAVariable4,
                    ADNAVariable5,
                    ADNAVariable6,
                    ADNAVariable7,
                    ADNAVariable8,
                    ADNAVariable9,
                    ADateSent,
                    ADateRequested,
                    ADNAStringData,
                    ADNAStatus,
                    AAuditText,
                    AKeyNumber});
        }
        
        /// <summary>
        /// Carries the same 24 values in the same order, followed by the callback and state. A
        /// signature change to DirectCommand has to be repeated here and in the array.
        /// </summary>
        public virtual System.IAsyncResult BeginDirectCommand(string apiKey, DirectControl AControl, int AHardwareControlID, int ADNASite, int ADNASSP, int ACommandOrder, CommandCode ADNACommand, int ADNAStation, int AVariableQty, int ADNAVariable1, int ADNAVariable2, int ADNAVariable3, int ADNAVariable4, int ADNAVariable5, int ADNAVariable6, int ADNAVariable7, int ADNAVariable8, int ADNAVariable9, DateTime ADateSent, DateTime ADateRequested, string ADNAStringData, int ADNAStatus, string AAuditText, long AKeyNumber, System.AsyncCallback __Callback, object __UserData) {
            return BeginInvoke("DirectCommand", new object[] {
                    apiKey,
                    AControl,
                    AHardwareControlID,
                    ADNASite,
                    ADNASSP,
                    ACommandOrder,
                    ADNACommand,
                    ADNAStation,
                    AVariableQty,
                    ADNAVariable1,
                    ADNAVariable2,
                    ADNAVariable3,
                    ADNAVariable4,
                    ADNAVariable5,
                    ADNAVariable6,
                    ADNAVariable7,
                    ADNAVariable8,
                    ADNAVariable9,
                    ADateSent,
                    ADateRequested,
                    ADNAStringData,
                    ADNAStatus,
                    AAuditText,
                    AKeyNumber}, this, __Callback, __UserData );
        }

        /// <summary>
        /// Takes the IAsyncResult from BeginDirectCommand and returns no value.
        /// </summary>
        public virtual void EndDirectCommand(System.IAsyncResult asyncResult) {
            EndInvoke(asyncResult);
        }
        
        /// <summary>
        /// Sends only the key and an integer index. Nothing in this class produces or records such
        /// indexes, so the caller must get the value elsewhere.
        /// </summary>
        [XmlRpcMethod("FlexV1_DNAFusion.ExecuteDirectCommand")]
        public virtual void ExecuteDirectCommand(string apiKey, int commandIndex) {
            Invoke(this, "ExecuteDirectCommand", new object[] {
                    apiKey,
                    commandIndex});
        }
        
        /// <summary>
        /// Begin half of ExecuteDirectCommand, with two values.
        /// </summary>
        public virtual System.IAsyncResult BeginExecuteDirectCommand(string apiKey, int commandIndex, System.AsyncCallback __Callback, object __UserData) {
            return BeginInvoke("ExecuteDirectCommand", new object[] {
                    apiKey,
                    commandIndex}, this, __Callback, __UserData );
        }

        public virtual void EndExecuteDirectCommand(System.IAsyncResult asyncResult) {
            EndInvoke(asyncResult);
        }
        
        /// <summary>
        /// executeType is a plain int rather than an enum, so it goes out as an XML-RPC int and
        /// needs no name mapping.
        /// </summary>
        [XmlRpcMethod("FlexV1_DNAFusion.ExecuteMacro")]
        public virtual void ExecuteMacro(string apiKey, int site, int controller, int macroId, int executeType) {
            Invoke(this, "ExecuteMacro", new object[] {
                    apiKey,
                    site,
                    controller,
                    macroId,
                    executeType});
        }
        
        /// <summary>
        /// Begin half of ExecuteMacro, keeping the site, controller, macro, type order.
        /// </summary>
        public virtual System.IAsyncResult BeginExecuteMacro(string apiKey, int site, int controller, int macroId, int executeType, System.AsyncCallback __Callback, object __UserData) {
            return BeginInvoke("ExecuteMacro", new object[] {
                    apiKey,
                    site,
                    controller,
                    macroId,
                    executeType}, this, __Callback, __UserData );
        }

        /// <summary>
        /// Completes a BeginExecuteMacro call.
        /// </summary>
        public virtual void EndExecuteMacro(System.IAsyncResult asyncResult) {
            EndInvoke(asyncResult);
        }
        
        /// <summary>
        /// Names a door by site, controller and door number only, and passes no duration or mode.
        /// </summary>
        [XmlRpcMethod("FlexV1_DNAFusion.MomentaryUnlockDoor")]
        public virtual void MomentaryUnlockDoor(string apiKey, int ASite, int AController, int ADoor) {
            Invoke(this, "MomentaryUnlockDoor", new object[] {
                    apiKey,
                    ASite,
                    AController,
                    ADoor});
        }
        
        /// <summary>
        /// Begin half of MomentaryUnlockDoor.
        /// </summary>
        public virtual System.IAsyncResult BeginMomentaryUnlockDoor(string apiKey, int ASite, int AController, int ADoor, System.AsyncCallback __Callback, object __UserData) {
            return BeginInvoke("MomentaryUnlockDoor", new object[] {
                    apiKey,
                    ASite,
                    AController,
                    ADoor}, this, __Callback, __UserData );
        }

        public virtual void EndMomentaryUnlockDoor(System.IAsyncResult asyncResult) {
            EndInvoke(asyncResult);
        }
        
        /// <summary>
        /// Unlocks a single floor. MomentaryUnlockElevatorFloors below takes several floors in one
        /// call.
        /// </summary>
        [XmlRpcMethod("FlexV1_DNAFusion.MomentaryUnlockElevatorFloor")]
        public virtual void MomentaryUnlockElevatorFloor(string apiKey, int ASite, int AController, int AElevator, int AFloor) {
            Invoke(this, "MomentaryUnlockElevatorFloor", new object[] {
                    apiKey,
                    ASite,
                    AController,
                    AElevator,
                    AFloor});
        }
        
        /// <summary>
        /// Begin half of MomentaryUnlockElevatorFloor.
        /// </summary>
        public virtual System.IAsyncResult BeginMomentaryUnlockElevatorFloor(string apiKey, int ASite, int AController, int AElevator, int AFloor, System.AsyncCallback __Callback, object __UserData) {
            return BeginInvoke("MomentaryUnlockElevatorFloor", new object[] {
                    apiKey,
                    ASite,
                    AController,
                    AElevator,
                    AFloor}, this, __Callback, __UserData );
        }

        public virtual void EndMomentaryUnlockElevatorFloor(System.IAsyncResult asyncResult) {
            EndInvoke(asyncResult);
        }
        
        /// <summary>
        /// The int[] is sent as a single XML-RPC array value in the fifth position, so an empty
        /// array sends an empty list rather than omitting the parameter.
        /// </summary>
        [XmlRpcMethod("FlexV1_DNAFusion.MomentaryUnlockElevatorFloors")]
        public virtual void MomentaryUnlockElevatorFloors(string apiKey, int ASite, int AController, int AElevator, int[] AFloors) {
            Invoke(this, "MomentaryUnlockElevatorFloors", new object[] {
                    apiKey,
                    ASite,
                    AController,
                    AElevator,
                    AFloors});
        }
        
        /// <summary>
        /// Begin half of MomentaryUnlockElevatorFloors. The array reference is stored in the value
        /// array, so later changes to its contents by the caller are not isolated from the call.
        /// </summary>
        public virtual System.IAsyncResult BeginMomentaryUnlockElevatorFloors(string apiKey, int ASite, int AController, int AElevator, int[] AFloors, System.AsyncCallback __Callback, object __UserData) {
            return BeginInvoke("MomentaryUnlockElevatorFloors", new object[] {
                    apiKey,
                    ASite,
                    AController,
                    AElevator,
                    AFloors}, this, __Callback, __UserData );
        }

        public virtual void EndMomentaryUnlockElevatorFloors(System.IAsyncResult asyncResult) {
            EndInvoke(asyncResult);
        }
        
        /// <summary>
        /// The parameter type PendingAlarm shares its name with this method. C# still resolves it
        /// as a type, because a method name does not hide a type in a type position.
        /// </summary>
        [XmlRpcEnumMapping(EnumMapping.String)]
        [XmlRpcMethod("FlexV1_DNAFusion.PendingAlarm")]
        public virtual void PendingAlarm(string apiKey, DNAFusionAlarm alarm, PendingAlarm alarmFlag, string dispatchText) {
            Invoke(this, "PendingAlarm", new object[] {
                    apiKey,
                    alarm,
                    alarmFlag,
                    dispatchText});
        }
        
        /// <summary>
        /// Begin half of PendingAlarm, with the same four values.
        /// </summary>
        public virtual System.IAsyncResult BeginPendingAlarm(string apiKey, DNAFusionAlarm alarm, PendingAlarm alarmFlag, string dispatchText, System.AsyncCallback __Callback, object __UserData) {
            return BeginInvoke("PendingAlarm", new object[] {
                    apiKey,
                    alarm,
                    alarmFlag,
                    dispatchText}, this, __Callback, __UserData );
        }

        /// <summary>
        /// Completes a BeginPendingAlarm call and returns nothing.
        /// </summary>
        public virtual void EndPendingAlarm(System.IAsyncResult asyncResult) {
            EndInvoke(asyncResult);
        }
        
        /// <summary>
        /// This is the only call here with a result. Invoke's object is unboxed to bool, which
        /// throws InvalidCastException if the response held any other type and
        /// NullReferenceException if it was null.
        /// </summary>
        [XmlRpcMethod("FlexV1_DNAFusion.SendEvent")]
        public virtual bool SendEvent(string apiKey, DNASendEvent eventData) {
            return ((bool)(Invoke(this, "SendEvent", new object[] {
                    apiKey,
                    eventData})));
        }
        
        /// <summary>
        /// Begin half of SendEvent. The bool result is only available through EndSendEvent.
        /// </summary>
        public virtual System.IAsyncResult BeginSendEvent(string apiKey, DNASendEvent eventData, System.AsyncCallback __Callback, object __UserData) {
            return BeginInvoke("SendEvent", new object[] {
                    apiKey,
                    eventData}, this, __Callback, __UserData );
        }

        /// <summary>
        /// Uses the generic EndInvoke&lt;bool&gt;, so the result comes back typed as bool without a
        /// cast here.
        /// </summary>
        public virtual bool EndSendEvent(System.IAsyncResult asyncResult) {
            return EndInvoke<bool>(asyncResult);
        }
        
        /// <summary>
        /// ACardNumber is a long, unlike the int identifiers elsewhere, so it is boxed as a long in
        /// the array and its encoding is left to the base class.
        /// </summary>
        [XmlRpcMethod("FlexV1_DNAFusion.SetUseLimit")]
        public virtual void SetUseLimit(string apiKey, int AUserID, long ACardNumber, int AUseLimit, bool AAllCards) {
            Invoke(this, "SetUseLimit", new object[] {
                    apiKey,
                    AUserID,
                    ACardNumber,
                    AUseLimit,
                    AAllCards});
        }
        
        /// <summary>
        /// Begin half of SetUseLimit, keeping user, card, limit and the all-cards flag in that
        /// order.
        /// </summary>
        public virtual System.IAsyncResult BeginSetUseLimit(string apiKey, int AUserID, long ACardNumber, int AUseLimit, bool AAllCards, System.AsyncCallback __Callback, object __UserData) {
            return BeginInvoke("SetUseLimit", new object[] {
                    apiKey,
                    AUserID,
                    ACardNumber,
                    AUseLimit,
                    AAllCards}, this, __Callback, __UserData );
        }

        /// <summary>
        /// Completes a BeginSetUseLimit call and returns nothing.
        /// </summary>
        public virtual void EndSetUseLimit(System.IAsyncResult asyncResult) {
            EndInvoke(asyncResult);
        }
        
    }
}
