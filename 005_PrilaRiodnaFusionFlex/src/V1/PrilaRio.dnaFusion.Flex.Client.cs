#pragma warning disable 1591

namespace PrilaRio.dnaFusion.Flex.V1 {
    using System;
    using System.Reflection;
    using System.Security;
    using CookComputing.XmlRpc;

    /// <summary>
    /// Synchronous command interface: each member sends one request under the FlexV1_DNAFusion
    /// prefix and waits for the reply. It also inherits IFlexV1_Base and IAFlexService, so a proxy
    /// created for this type exposes their members too, and all of them go through the same proxy
    /// object and its URL.
    /// </summary>
    [System.Reflection.Obfuscation(Exclude=true)]
    public interface IFlexV1_DNAFusion : IFlexV1_Base, PrilaRio.dnaFusion.Flex.Common.IAFlexService, IXmlRpcProxy {
        
        /// <summary>
        /// The string in XmlRpcMethod is the name sent on the wire, so renaming the C# method is
        /// harmless but editing the string changes which server method is called. XML-RPC
        /// parameters are positional and unnamed, so this order must match the server's. Swapping
        /// ASite and AController, both int, would still compile and silently send the wrong values.
        /// </summary>
        [XmlRpcMethod("FlexV1_DNAFusion.AddDNADownload")]
        [XmlRpcEnumMappingAttribute(EnumMapping.String)]
        void AddDNADownload(
            string apiKey, 
            int ASite, 
            PrilaRio.dnaFusion.Flex.V1.CommandCode ACommand, 
            string AParameter, 
            long AObjectID, 
            int AController, 
            int ASubController, 
            int APoint, 
            int ASpare, 
            string AAuditText);

        /// <summary>
        /// With EnumMapping.String, the DNADoorAlarm argument is sent as the text of its member
        /// name instead of its number. Renaming an enum member therefore changes what the server
        /// receives, while reordering members does not. The relative order of the two attributes
        /// has no effect.
        /// </summary>
        [XmlRpcEnumMappingAttribute(EnumMapping.String)]
        [XmlRpcMethod("FlexV1_DNAFusion.ControlDoorMask")]
        void ControlDoorMask(
            string apiKey, 
            int ASite, 
            int AController, 
            int ADoor, 
            PrilaRio.dnaFusion.Flex.V1.DNADoorAlarm AAlarm, 
            bool AMask);

        /// <summary>
        /// The call returns nothing, so success shows only as the absence of an exception.
        /// XML-RPC.NET raises a fault returned by the server as an exception even when the method
        /// is void.
        /// </summary>
        [XmlRpcEnumMappingAttribute(EnumMapping.String)]
        [XmlRpcMethod("FlexV1_DNAFusion.ControlDoorMode")]
        void ControlDoorMode(
            string apiKey, 
            int ASite, 
            int AController, 
            int ADoor, 
            PrilaRio.dnaFusion.Flex.V1.DNADoorMode ADoorMode);

        /// <summary>
        /// Reuses the DNADoorMode enum that ControlDoorMode takes. Any member added to that enum
        /// becomes a name either call can send.
        /// </summary>
        [XmlRpcMethod("FlexV1_DNAFusion.ControlElevatorMode")]
        [XmlRpcEnumMappingAttribute(EnumMapping.String)]
        void ControlElevatorMode(
            string apiKey, 
            int ASite, 
            int AController, 
            int AElevator, 
            PrilaRio.dnaFusion.Flex.V1.DNADoorMode AMode);

        /// <summary>
        /// The lower-case parameter names differ in style from the neighbouring methods. Only
        /// position matters on the wire, so they can be renamed without affecting the request.
        /// </summary>
        [XmlRpcMethod("FlexV1_DNAFusion.ControlMPG")]
        [XmlRpcEnumMappingAttribute(EnumMapping.String)]
        void ControlMPG(
            string apiKey, 
            int site, 
            int controller, 
            int monitorPointGroupID, 
            PrilaRio.dnaFusion.Flex.V1.DNAControlMPG controlMode);

        /// <summary>
        /// Takes no enum, so it carries no enum-mapping attribute. If an enum parameter is ever
        /// added here, the attribute must be added as well, or that value would use the library's
        /// default mapping instead of the name form the other commands send.
        /// </summary>
        [XmlRpcMethod("FlexV1_DNAFusion.ControlPointMask")]
        void ControlPointMask(
            string apiKey, 
            int ASite, 
            int AController, 
            int ASubcontroller, 
            int APoint, 
            bool AMask);

        /// <summary>
        /// Addresses a point by site, controller, subcontroller and point, the same four-level path
        /// ControlPointMask uses. The mode is sent by enum member name.
        /// </summary>
        [XmlRpcEnumMappingAttribute(EnumMapping.String)]
        [XmlRpcMethod("FlexV1_DNAFusion.ControlPointMode")]
        void ControlPointMode(
            string apiKey, 
            int ASite, 
            int AController, 
            int ASubcontroller, 
            int APoint, 
            PrilaRio.dnaFusion.Flex.V1.DNAControlPointMode AMode);

        /// <summary>
        /// ATimeSchedule is a plain int passed through unchanged. No check is made on the client
        /// side, so an unknown schedule number can only be rejected by the server.
        /// </summary>
        [XmlRpcEnumMappingAttribute(EnumMapping.String)]
        [XmlRpcMethod("FlexV1_DNAFusion.ControlTimeSchedule")]
        void ControlTimeSchedule(
            string apiKey, 
            int ASite, 
            int AController, 
            int ATimeSchedule, 
            PrilaRio.dnaFusion.Flex.V1.DNATimeScheduleControl AMode);

        /// <summary>
        /// Sends 24 arguments in fixed positions. Nine separate int slots follow AVariableQty, and
        /// all nine go out on every call because an int cannot be omitted. ADateSent and
        /// ADateRequested travel as XML-RPC dateTime.iso8601, which has no time-zone field, so a
        /// DateTime's Kind does not survive the trip. AKeyNumber is a long, wider than the base
        /// XML-RPC int, which is 32-bit.
        /// </summary>
        [XmlRpcEnumMappingAttribute(EnumMapping.String)]
        [XmlRpcMethod("FlexV1_DNAFusion.DirectCommand")]
        void DirectCommand(
            string apiKey, 
            PrilaRio.dnaFusion.Flex.V1.DirectControl AControl, 
            int AHardwareControlID, 
            int ADNASite, 
            int ADNASSP, 
            int ACommandOrder, 
            PrilaRio.dnaFusion.Flex.V1.CommandCode ADNACommand, 
            int ADNAStation, 
            int AVariableQty, 
            int ADNAVariable1, 
            int ADNAVariable2, 
            int ADNAVariable3, 
            int ADNAVariable4, 
            int ADNAVariable5, 
            int ADNAVariable6, 
            int ADNAVariable7, 
            int ADNAVariable8, 
            int ADNAVariable9, 
            System.DateTime ADateSent, 
            System.DateTime ADateRequested, 
            string ADNAStringData, 
            int ADNAStatus, 
            string AAuditText, 
            long AKeyNumber);

        /// <summary>
        /// Unlike DirectCommand, it sends only an int index with the key, leaving the meaning of
        /// that index to the server.
        /// </summary>
        [XmlRpcMethod("FlexV1_DNAFusion.ExecuteDirectCommand")]
        void ExecuteDirectCommand(string apiKey, int commandIndex);

        /// <summary>
        /// executeType is a bare int rather than an enum, so no name mapping applies and any number
        /// is sent as it stands.
        /// </summary>
        [XmlRpcMethod("FlexV1_DNAFusion.ExecuteMacro")]
        void ExecuteMacro(
            string apiKey, 
            int site, 
            int controller, 
            int macroId, 
            int executeType);

        /// <summary>
        /// Has no mode argument: the door is identified only by site, controller and door number.
        /// </summary>
        [XmlRpcMethod("FlexV1_DNAFusion.MomentaryUnlockDoor")]
        void MomentaryUnlockDoor(
            string apiKey, 
            int ASite, 
            int AController, 
            int ADoor);

        /// <summary>
        /// Unlocks a single floor. MomentaryUnlockElevatorFloors below takes an array instead, so
        /// one request can cover many floors.
        /// </summary>
        [XmlRpcMethod("FlexV1_DNAFusion.MomentaryUnlockElevatorFloor")]
        void MomentaryUnlockElevatorFloor(
            string apiKey, 
            int ASite, 
            int AController, 
            int AElevator, 
            int AFloor);

        /// <summary>
        /// AFloors is sent as one XML-RPC array of ints in the caller's order. An empty array still
        /// produces a request rather than being skipped.
        /// </summary>
        [XmlRpcMethod("FlexV1_DNAFusion.MomentaryUnlockElevatorFloors")]
        void MomentaryUnlockElevatorFloors(
            string apiKey, 
            int ASite, 
            int AController, 
            int AElevator, 
            int[] AFloors);

        /// <summary>
        /// alarm has the same DNAFusionAlarm type as the elements CurrentAlarms returns, so one of
        /// those can be passed back here. The second parameter's type is fully qualified, which
        /// keeps it apart from the method of the same name.
        /// </summary>
        [XmlRpcMethod("FlexV1_DNAFusion.PendingAlarm")]
        [XmlRpcEnumMappingAttribute(EnumMapping.String)]
        void PendingAlarm(
            string apiKey, 
            PrilaRio.dnaFusion.Flex.V1.DNAFusionAlarm alarm, 
            PrilaRio.dnaFusion.Flex.V1.PendingAlarm alarmFlag, 
            string dispatchText);

        /// <summary>
        /// The only call in this interface that returns a value. The reply is converted to bool, so
        /// a reply of another XML-RPC type makes XML-RPC.NET throw rather than return.
        /// </summary>
        [XmlRpcMethod("FlexV1_DNAFusion.SendEvent")]
        bool SendEvent(
            string apiKey, 
            PrilaRio.dnaFusion.Flex.V1.DNASendEvent eventData);

        /// <summary>
        /// AAllCards is a separate flag sent on every call, so ACardNumber is always transmitted
        /// too, even when the flag is true.
        /// </summary>
        [XmlRpcMethod("FlexV1_DNAFusion.SetUseLimit")]
        void SetUseLimit(
            string apiKey, 
            int AUserID, 
            long ACardNumber, 
            int AUseLimit, 
            bool AAllCards);
    }
    
    /// <summary>
    /// Asynchronous form of IFlexV1_DNAFusion using the Begin/End pattern. Each Begin method names
    /// the same server method through XmlRpcBegin and takes the same arguments, plus a callback and
    /// a state object. It returns an IAsyncResult at once. The matching End method, marked
    /// XmlRpcEnd, must be called with that IAsyncResult to finish the call. End blocks until the
    /// reply has arrived and raises any fault or transport error.
    /// </summary>
    [System.Reflection.Obfuscation(Exclude=true)]
    public interface IFlexV1_DNAFusion_Async : IFlexV1_Base_Async, PrilaRio.dnaFusion.Flex.Common.IAFlexService_Async, IXmlRpcProxy {
        
        /// <summary>
        /// __Callback is invoked when the call completes, possibly on another thread. __UserData
        /// comes back as the IAsyncResult's AsyncState. Neither is sent to the server. The
        /// preceding parameters must keep the same order as in the synchronous AddDNADownload,
        /// because both target the same server method.
        /// </summary>
        [XmlRpcBegin("FlexV1_DNAFusion.AddDNADownload")]
        [XmlRpcEnumMappingAttribute(EnumMapping.String)]
        IAsyncResult BeginAddDNADownload(
            string apiKey, 
            int ASite, 
            PrilaRio.dnaFusion.Flex.V1.CommandCode ACommand, 
            string AParameter, 
            long AObjectID, 
            int AController, 
            int ASubController, 
            int APoint, 
            int ASpare, 
            string AAuditText, 
            AsyncCallback __Callback, 
            object __UserData);

        /// <summary>
        /// Returns void but should still be called. Without it, a fault for this request is never
        /// observed.
        /// </summary>
        [XmlRpcEnd]
        void EndAddDNADownload(IAsyncResult __AsyncResult);

        /// <summary>
        /// Carries the same enum-mapping attribute as the synchronous ControlDoorMask, so both
        /// forms send the alarm value as a name.
        /// </summary>
        [XmlRpcBegin("FlexV1_DNAFusion.ControlDoorMask")]
        [XmlRpcEnumMappingAttribute(EnumMapping.String)]
        IAsyncResult BeginControlDoorMask(
            string apiKey, 
            int ASite, 
            int AController, 
            int ADoor, 
            PrilaRio.dnaFusion.Flex.V1.DNADoorAlarm AAlarm, 
            bool AMask, 
            AsyncCallback __Callback, 
            object __UserData);

        /// <summary>
        /// The IAsyncResult passed in must be the one BeginControlDoorMask returned.
        /// </summary>
        [XmlRpcEnd]
        void EndControlDoorMask(IAsyncResult __AsyncResult);

        /// <summary>
        /// Door mode is sent by member name, as in the synchronous call. The callback and state
        /// follow the server arguments.
        /// </summary>
        [XmlRpcBegin("FlexV1_DNAFusion.ControlDoorMode")]
        [XmlRpcEnumMappingAttribute(EnumMapping.String)]
        IAsyncResult BeginControlDoorMode(
            string apiKey, 
            int ASite, 
            int AController, 
            int ADoor, 
            PrilaRio.dnaFusion.Flex.V1.DNADoorMode ADoorMode, 
            AsyncCallback __Callback, 
            object __UserData);

        [XmlRpcEnd]
        void EndControlDoorMode(IAsyncResult __AsyncResult);

        /// <summary>
        /// Elevator mode again uses DNADoorMode, sent by name.
        /// </summary>
        [XmlRpcBegin("FlexV1_DNAFusion.ControlElevatorMode")]
        [XmlRpcEnumMappingAttribute(EnumMapping.String)]
        IAsyncResult BeginControlElevatorMode(
            string apiKey, 
            int ASite, 
            int AController, 
            int AElevator, 
            PrilaRio.dnaFusion.Flex.V1.DNADoorMode AMode, 
            AsyncCallback __Callback, 
            object __UserData);

        [XmlRpcEnd]
        void EndControlElevatorMode(IAsyncResult __AsyncResult);

        /// <summary>
        /// Same four server arguments as ControlMPG, followed by the callback and state.
        /// </summary>
        [XmlRpcBegin("FlexV1_DNAFusion.ControlMPG")]
        [XmlRpcEnumMappingAttribute(EnumMapping.String)]
        IAsyncResult BeginControlMPG(
            string apiKey, 
            int site, 
            int controller, 
            int monitorPointGroupID, 
            PrilaRio.dnaFusion.Flex.V1.DNAControlMPG controlMode, 
            AsyncCallback __Callback, 
            object __UserData);

        [XmlRpcEnd]
        void EndControlMPG(IAsyncResult __AsyncResult);

        /// <summary>
        /// No enum-mapping attribute, matching the synchronous ControlPointMask, which also takes
        /// no enum.
        /// </summary>
        [XmlRpcBegin("FlexV1_DNAFusion.ControlPointMask")]
        IAsyncResult BeginControlPointMask(
            string apiKey, 
            int ASite, 
            int AController, 
            int ASubcontroller, 
            int APoint, 
            bool AMask, 
            AsyncCallback __Callback, 
            object __UserData);

        [XmlRpcEnd]
        void EndControlPointMask(IAsyncResult __AsyncResult);

        /// <summary>
        /// Sends the point mode by name after the same four-level point address as the synchronous
        /// form.
        /// </summary>
        [XmlRpcBegin("FlexV1_DNAFusion.ControlPointMode")]
        [XmlRpcEnumMappingAttribute(EnumMapping.String)]
        IAsyncResult BeginControlPointMode(
            string apiKey, 
            int ASite, 
            int AController, 
            int ASubcontroller, 
            int APoint, 
            PrilaRio.dnaFusion.Flex.V1.DNAControlPointMode AMode, 
            AsyncCallback __Callback, 
            object __UserData);

        [XmlRpcEnd]
        void EndControlPointMode(IAsyncResult __AsyncResult);

        /// <summary>
        /// ATimeSchedule is sent unchanged and only the mode is name-mapped.
        /// </summary>
        [XmlRpcBegin("FlexV1_DNAFusion.ControlTimeSchedule")]
        [XmlRpcEnumMappingAttribute(EnumMapping.String)]
        IAsyncResult BeginControlTimeSchedule(
            string apiKey, 
            int ASite, 
            int AController, 
            int ATimeSchedule, 
            PrilaRio.dnaFusion.Flex.V1.DNATimeScheduleControl AMode, 
            AsyncCallback __Callback, 
            object __UserData);

        [XmlRpcEnd]
        void EndControlTimeSchedule(IAsyncResult __AsyncResult);

        /// <summary>
        /// Same 24 positional arguments as DirectCommand, in the same order, followed by the
        /// callback and state, which are not transmitted.
        /// </summary>
        [XmlRpcBegin("FlexV1_DNAFusion.DirectCommand")]
        [XmlRpcEnumMappingAttribute(EnumMapping.String)]
        IAsyncResult BeginDirectCommand(
            string apiKey, 
            PrilaRio.dnaFusion.Flex.V1.DirectControl AControl, 
            int AHardwareControlID, 
            int ADNASite, 
            int ADNASSP, 
            int ACommandOrder, 
            PrilaRio.dnaFusion.Flex.V1.CommandCode ADNACommand, 
            int ADNAStation, 
            int AVariableQty, 
            int ADNAVariable1, 
            int ADNAVariable2, 
            int ADNAVariable3, 
            int ADNAVariable4, 
            int ADNAVariable5, 
            int ADNAVariable6, 
            int ADNAVariable7, 
            int ADNAVariable8, 
            int ADNAVariable9, 
            System.DateTime ADateSent, 
            System.DateTime ADateRequested, 
            string ADNAStringData, 
            int ADNAStatus, 
            string AAuditText, 
            long AKeyNumber, 
            AsyncCallback __Callback, 
            object __UserData);

        [XmlRpcEnd]
        void EndDirectCommand(IAsyncResult __AsyncResult);

        /// <summary>
        /// Only apiKey and commandIndex travel in the request.
        /// </summary>
        [XmlRpcBegin("FlexV1_DNAFusion.ExecuteDirectCommand")]
        IAsyncResult BeginExecuteDirectCommand(
            string apiKey, 
            int commandIndex, 
            AsyncCallback __Callback, 
            object __UserData);

        [XmlRpcEnd]
        void EndExecuteDirectCommand(IAsyncResult __AsyncResult);

        /// <summary>
        /// executeType stays a bare int here too, so no enum mapping is needed.
        /// </summary>
        [XmlRpcBegin("FlexV1_DNAFusion.ExecuteMacro")]
        IAsyncResult BeginExecuteMacro(
            string apiKey, 
            int site, 
            int controller, 
            int macroId, 
            int executeType, 
            AsyncCallback __Callback, 
            object __UserData);

        [XmlRpcEnd]
        void EndExecuteMacro(IAsyncResult __AsyncResult);

        /// <summary>
        /// Starts a door unlock with no mode argument. Completion and faults are only seen through
        /// EndMomentaryUnlockDoor.
        /// </summary>
        [XmlRpcBegin("FlexV1_DNAFusion.MomentaryUnlockDoor")]
        IAsyncResult BeginMomentaryUnlockDoor(
            string apiKey, 
            int ASite, 
            int AController, 
            int ADoor, 
            AsyncCallback __Callback, 
            object __UserData);

        [XmlRpcEnd]
        void EndMomentaryUnlockDoor(IAsyncResult __AsyncResult);

        [XmlRpcBegin("FlexV1_DNAFusion.MomentaryUnlockElevatorFloor")]
        IAsyncResult BeginMomentaryUnlockElevatorFloor(
            string apiKey, 
            int ASite, 
            int AController, 
            int AElevator, 
            int AFloor, 
            AsyncCallback __Callback, 
            object __UserData);

        [XmlRpcEnd]
        void EndMomentaryUnlockElevatorFloor(IAsyncResult __AsyncResult);

        /// <summary>
        /// The floor array is sent as one XML-RPC array, as in the synchronous form.
        /// </summary>
        [XmlRpcBegin("FlexV1_DNAFusion.MomentaryUnlockElevatorFloors")]
        IAsyncResult BeginMomentaryUnlockElevatorFloors(
            string apiKey, 
            int ASite, 
            int AController, 
            int AElevator, 
            int[] AFloors, 
            AsyncCallback __Callback, 
            object __UserData);

        [XmlRpcEnd]
        void EndMomentaryUnlockElevatorFloors(IAsyncResult __AsyncResult);

        /// <summary>
        /// Keeps the enum-mapping attribute of the synchronous PendingAlarm, so both forms encode
        /// the flag the same way.
        /// </summary>
        [XmlRpcBegin("FlexV1_DNAFusion.PendingAlarm")]
        [XmlRpcEnumMappingAttribute(EnumMapping.String)]
        IAsyncResult BeginPendingAlarm(
            string apiKey, 
            PrilaRio.dnaFusion.Flex.V1.DNAFusionAlarm alarm, 
            PrilaRio.dnaFusion.Flex.V1.PendingAlarm alarmFlag, 
            string dispatchText, 
            AsyncCallback __Callback, 
            object __UserData);

        [XmlRpcEnd]
        void EndPendingAlarm(IAsyncResult __AsyncResult);

        /// <summary>
        /// Starts SendEvent. Its bool result is only available from EndSendEvent.
        /// </summary>
        [XmlRpcBegin("FlexV1_DNAFusion.SendEvent")]
        IAsyncResult BeginSendEvent(
            string apiKey, 
            PrilaRio.dnaFusion.Flex.V1.DNASendEvent eventData, 
            AsyncCallback __Callback, 
            object __UserData);

        /// <summary>
        /// The only End method in this interface that yields a value: the bool the server returned
        /// for SendEvent.
        /// </summary>
        [XmlRpcEnd]
        bool EndSendEvent(IAsyncResult __AsyncResult);

        /// <summary>
        /// Same five server arguments as SetUseLimit, with the card number sent as a long.
        /// </summary>
        [XmlRpcBegin("FlexV1_DNAFusion.SetUseLimit")]
        IAsyncResult BeginSetUseLimit(
            string apiKey, 
            int AUserID, 
            long ACardNumber, 
            int AUseLimit, 
            bool AAllCards, 
            AsyncCallback __Callback, 
            object __UserData);

        [XmlRpcEnd]
        void EndSetUseLimit(IAsyncResult __AsyncResult);
    }

    /// <summary>
    /// Synchronous interface under the FlexV1_Events prefix. Get reads DNAFusionEvent records and
    /// three calls return reference lists. Subscribe and Unsubscribe register or drop a service
    /// URL.
    /// </summary>
    [System.Reflection.Obfuscation(Exclude=true)]
    public interface IFlexV1_Events : IFlexV1_Base, PrilaRio.dnaFusion.Flex.Common.IAFlexService, IXmlRpcProxy {
        
        /// <summary>
        /// sinceId and maxId are longs and count is an int, all passed unchanged. The filter goes
        /// out as one XML-RPC array. The size of the returned array is set by the server; nothing
        /// on the client ties it to count.
        /// </summary>
        [XmlRpcMethod("FlexV1_Events.Get")]
        PrilaRio.dnaFusion.Flex.V1.DNAFusionEvent[] Get(
            string apiKey, 
            long sinceId, 
            long maxId, 
            int count, 
            PrilaRio.dnaFusion.Flex.V1.DNAEventFilter[] filter);

        /// <summary>
        /// Takes only the key and has no paging parameters, so each reply holds whatever list the
        /// server returns at once.
        /// </summary>
        [XmlRpcMethod("FlexV1_Events.PredefinedDispatches")]
        PrilaRio.dnaFusion.Flex.V1.TypeRecord[] PredefinedDispatches(
            string apiKey);

        /// <summary>
        /// Like PredefinedDispatches, it takes only the key. It returns DNAEventDescription records
        /// instead of TypeRecord.
        /// </summary>
        [XmlRpcMethod("FlexV1_Events.RetrieveEventDescriptions")]
        PrilaRio.dnaFusion.Flex.V1.DNAEventDescription[] RetrieveEventDescriptions(
            string apiKey);

        /// <summary>
        /// Returns TypeRecord entries, the same record type PredefinedDispatches,
        /// FindDirectCommands and FindTimeScheduleSets use.
        /// </summary>
        [XmlRpcMethod("FlexV1_Events.RetrieveEventGroups")]
        PrilaRio.dnaFusion.Flex.V1.TypeRecord[] RetrieveEventGroups(
            string apiKey);

        /// <summary>
        /// serviceUrl is a plain string sent as it stands, and the SubscribeTo value is sent by
        /// member name.
        /// </summary>
        [XmlRpcMethod("FlexV1_Events.Subscribe")]
        [XmlRpcEnumMappingAttribute(EnumMapping.String)]
        void Subscribe(
            string apiKey, 
            string serviceUrl, 
            PrilaRio.dnaFusion.Flex.V1.SubscribeTo subscribeTo);

        /// <summary>
        /// Takes only the key, so the subscription to remove is identified by that key alone.
        /// </summary>
        [XmlRpcMethod("FlexV1_Events.Unsubscribe")]
        void Unsubscribe(
            string apiKey);
    }

    /// <summary>
    /// Begin/End form of IFlexV1_Events. Every Begin takes the synchronous arguments plus a
    /// callback and state. Each End must receive the IAsyncResult from its own Begin.
    /// </summary>
    [System.Reflection.Obfuscation(Exclude=true)]
    public interface IFlexV1_Events_Async : IFlexV1_Base_Async, PrilaRio.dnaFusion.Flex.Common.IAFlexService_Async, IXmlRpcProxy {
        
        /// <summary>
        /// Same id bounds, count and filter array as Get, sent in the same order.
        /// </summary>
        [XmlRpcBegin("FlexV1_Events.Get")]
        IAsyncResult BeginGet(
            string apiKey, 
            long sinceId, 
            long maxId, 
            int count, 
            PrilaRio.dnaFusion.Flex.V1.DNAEventFilter[] filter, 
            AsyncCallback __Callback, 
            object __UserData);

        /// <summary>
        /// Returns the event array. Calling it before the reply arrives blocks the calling thread.
        /// </summary>
        [XmlRpcEnd]
        PrilaRio.dnaFusion.Flex.V1.DNAFusionEvent[] EndGet(IAsyncResult __AsyncResult);

        [XmlRpcBegin("FlexV1_Events.PredefinedDispatches")]
        IAsyncResult BeginPredefinedDispatches(
            string apiKey, 
            AsyncCallback __Callback, 
            object __UserData);

        [XmlRpcEnd]
        PrilaRio.dnaFusion.Flex.V1.TypeRecord[] EndPredefinedDispatches(IAsyncResult __AsyncResult);

        [XmlRpcBegin("FlexV1_Events.RetrieveEventDescriptions")]
        IAsyncResult BeginRetrieveEventDescriptions(
            string apiKey, 
            AsyncCallback __Callback, 
            object __UserData);

        [XmlRpcEnd]
        PrilaRio.dnaFusion.Flex.V1.DNAEventDescription[] EndRetrieveEventDescriptions(IAsyncResult __AsyncResult);

        [XmlRpcBegin("FlexV1_Events.RetrieveEventGroups")]
        IAsyncResult BeginRetrieveEventGroups(
            string apiKey, 
            AsyncCallback __Callback, 
            object __UserData);

        [XmlRpcEnd]
        PrilaRio.dnaFusion.Flex.V1.TypeRecord[] EndRetrieveEventGroups(IAsyncResult __AsyncResult);

        /// <summary>
        /// Sends the subscription kind by name, matching the synchronous Subscribe.
        /// </summary>
        [XmlRpcBegin("FlexV1_Events.Subscribe")]
        [XmlRpcEnumMappingAttribute(EnumMapping.String)]
        IAsyncResult BeginSubscribe(
            string apiKey, 
            string serviceUrl, 
            PrilaRio.dnaFusion.Flex.V1.SubscribeTo subscribeTo, 
            AsyncCallback __Callback, 
            object __UserData);

        [XmlRpcEnd]
        void EndSubscribe(IAsyncResult __AsyncResult);

        /// <summary>
        /// Sends only the key, as the synchronous Unsubscribe does.
        /// </summary>
        [XmlRpcBegin("FlexV1_Events.Unsubscribe")]
        IAsyncResult BeginUnsubscribe(
            string apiKey, 
            AsyncCallback __Callback, 
            object __UserData);

        [XmlRpcEnd]
        void EndUnsubscribe(IAsyncResult __AsyncResult);
    }

    /// <summary>
    /// Lookup calls under the FlexV1_Hardware prefix. Each returns data, and none takes a mode or
    /// mask. Singular Find methods return one object and plural ones return arrays. The *Points
    /// calls are the exception: each returns a single DNAPoints or DNAMonitorPointGroupPoints
    /// object.
    /// </summary>
    [System.Reflection.Obfuscation(Exclude=true)]
    public interface IFlexV1_Hardware : IFlexV1_Base, PrilaRio.dnaFusion.Flex.Common.IAFlexService, IXmlRpcProxy {
        
        [XmlRpcMethod("FlexV1_Hardware.FindAccessArea")]
        PrilaRio.dnaFusion.Flex.V1.DNAAccessArea FindAccessArea(
            string apiKey, 
            int ASite, 
            int AController, 
            int AAccessAreaID);

        [XmlRpcMethod("FlexV1_Hardware.FindAccessAreas")]
        PrilaRio.dnaFusion.Flex.V1.DNAAccessArea[] FindAccessAreas(
            string apiKey, 
            int ASite, 
            int AController);

        /// <summary>
        /// Both this call and FindAccessLevelGroupMembers take a groupId but return different
        /// types. This one returns DNAAccessLevelGroupMember records, while the next returns
        /// DNAAccessLevel records, so the two are easy to mix up.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindAccessLevelGroupMemberMembers")]
        PrilaRio.dnaFusion.Flex.V1.DNAAccessLevelGroupMember[] FindAccessLevelGroupMemberMembers(
            string apiKey, 
            int groupId);

        [XmlRpcMethod("FlexV1_Hardware.FindAccessLevelGroupMembers")]
        PrilaRio.dnaFusion.Flex.V1.DNAAccessLevel[] FindAccessLevelGroupMembers(
            string apiKey, 
            int groupId);

        [XmlRpcMethod("FlexV1_Hardware.FindAccessLevelGroups")]
        PrilaRio.dnaFusion.Flex.V1.DNAAccessLevelGroup[] FindAccessLevelGroups(
            string apiKey);

        /// <summary>
        /// Scoped by site, controller and access level, while FindAccessLevels stops at site and
        /// controller.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindAccessLevelMembers")]
        PrilaRio.dnaFusion.Flex.V1.DNAAccessLevelMember[] FindAccessLevelMembers(
            string apiKey, 
            int site, 
            int controller, 
            int accessLevel);

        [XmlRpcMethod("FlexV1_Hardware.FindAccessLevels")]
        PrilaRio.dnaFusion.Flex.V1.DNAAccessLevel[] FindAccessLevels(
            string apiKey, 
            int site, 
            int controller);

        /// <summary>
        /// Takes no site, unlike FindControllers, which limits the result to one site.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindAllControllers")]
        PrilaRio.dnaFusion.Flex.V1.DNAController[] FindAllControllers(
            string apiKey);

        /// <summary>
        /// Needs only a site, whereas FindDoors also needs a controller.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindAllDoors")]
        PrilaRio.dnaFusion.Flex.V1.DNADoor[] FindAllDoors(
            string apiKey, 
            int ASite);

        [XmlRpcMethod("FlexV1_Hardware.FindAllMacros")]
        PrilaRio.dnaFusion.Flex.V1.DNAMacro[] FindAllMacros(
            string apiKey);

        [XmlRpcMethod("FlexV1_Hardware.FindAllTimeSchedules")]
        PrilaRio.dnaFusion.Flex.V1.DNATimeSchedule[] FindAllTimeSchedules(
            string apiKey);

        /// <summary>
        /// Looks up one controller by site and controller id, and returns a single DNAController
        /// rather than an array.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindController")]
        PrilaRio.dnaFusion.Flex.V1.DNAController FindController(
            string apiKey, 
            int ASite, 
            int AControllerID);

        [XmlRpcMethod("FlexV1_Hardware.FindControllers")]
        PrilaRio.dnaFusion.Flex.V1.DNAController[] FindControllers(
            string apiKey, 
            int ASite);

        [XmlRpcMethod("FlexV1_Hardware.FindDirectCommands")]
        PrilaRio.dnaFusion.Flex.V1.TypeRecord[] FindDirectCommands(
            string apiKey);

        [XmlRpcMethod("FlexV1_Hardware.FindDoor")]
        PrilaRio.dnaFusion.Flex.V1.DNADoor FindDoor(
            string apiKey, 
            int ASite, 
            int AController, 
            int ADoorID);

        /// <summary>
        /// The door, elevator and subcontroller point lookups all return the same DNAPoints type,
        /// each addressed by site, controller and its own id.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindDoorPoints")]
        PrilaRio.dnaFusion.Flex.V1.DNAPoints FindDoorPoints(
            string apiKey, 
            int ASite, 
            int AController, 
            int ADoorID);

        [XmlRpcMethod("FlexV1_Hardware.FindDoors")]
        PrilaRio.dnaFusion.Flex.V1.DNADoor[] FindDoors(
            string apiKey, 
            int ASite, 
            int AController);

        [XmlRpcMethod("FlexV1_Hardware.FindElevator")]
        PrilaRio.dnaFusion.Flex.V1.DNAElevator FindElevator(
            string apiKey, 
            int ASite, 
            int AController, 
            int AElevatorID);

        [XmlRpcMethod("FlexV1_Hardware.FindElevatorPoints")]
        PrilaRio.dnaFusion.Flex.V1.DNAPoints FindElevatorPoints(
            string apiKey, 
            int ASite, 
            int AController, 
            int AElevatorID);

        [XmlRpcMethod("FlexV1_Hardware.FindElevators")]
        PrilaRio.dnaFusion.Flex.V1.DNAElevator[] FindElevators(
            string apiKey, 
            int ASite, 
            int AController);

        [XmlRpcMethod("FlexV1_Hardware.FindFloors")]
        PrilaRio.dnaFusion.Flex.V1.DNAFloor[] FindFloors(
            string apiKey, 
            int ASite, 
            int AController);

        [XmlRpcMethod("FlexV1_Hardware.FindMacros")]
        PrilaRio.dnaFusion.Flex.V1.DNAMacro[] FindMacros(
            string apiKey, 
            int site, 
            int controller);

        [XmlRpcMethod("FlexV1_Hardware.FindMonitorPointGroup")]
        PrilaRio.dnaFusion.Flex.V1.DNAMonitorPointGroup FindMonitorPointGroup(
            string apiKey, 
            int ASite, 
            int AController, 
            int AMonitorPointGroupID);

        /// <summary>
        /// Returns a DNAMonitorPointGroupPoints object rather than the DNAPoints type the other
        /// point lookups use.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindMonitorPointGroupPoints")]
        PrilaRio.dnaFusion.Flex.V1.DNAMonitorPointGroupPoints FindMonitorPointGroupPoints(
            string apiKey, 
            int site, 
            int controller, 
            int monitorPointGroupID);

        [XmlRpcMethod("FlexV1_Hardware.FindMonitorPointGroups")]
        PrilaRio.dnaFusion.Flex.V1.DNAMonitorPointGroup[] FindMonitorPointGroups(
            string apiKey, 
            int ASite, 
            int AController);

        /// <summary>
        /// Takes only a site and returns one driver. FindSiteDrivers below takes just the key and
        /// returns them all.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindSiteDriver")]
        PrilaRio.dnaFusion.Flex.V1.DNASiteDriver FindSiteDriver(
            string apiKey, 
            int ASite);

        [XmlRpcMethod("FlexV1_Hardware.FindSiteDrivers")]
        PrilaRio.dnaFusion.Flex.V1.DNASiteDriver[] FindSiteDrivers(
            string apiKey);

        [XmlRpcMethod("FlexV1_Hardware.FindSubController")]
        PrilaRio.dnaFusion.Flex.V1.DNASubController FindSubController(
            string apiKey, 
            int ASite, 
            int AController, 
            int ASubControllerID);

        [XmlRpcMethod("FlexV1_Hardware.FindSubControllerPoints")]
        PrilaRio.dnaFusion.Flex.V1.DNAPoints FindSubControllerPoints(
            string apiKey, 
            int ASite, 
            int AController, 
            int ASubControllerID);

        [XmlRpcMethod("FlexV1_Hardware.FindSubControllers")]
        PrilaRio.dnaFusion.Flex.V1.DNASubController[] FindSubControllers(
            string apiKey, 
            int ASite, 
            int AController);

        /// <summary>
        /// Takes only the schedule id, with no site or controller, unlike FindDoor and
        /// FindElevator.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindTimeSchedule")]
        PrilaRio.dnaFusion.Flex.V1.DNATimeSchedule FindTimeSchedule(
            string apiKey, 
            int ATimeScheduleID);

        [XmlRpcMethod("FlexV1_Hardware.FindTimeSchedules")]
        PrilaRio.dnaFusion.Flex.V1.DNATimeSchedule[] FindTimeSchedules(
            string apiKey, 
            int ASite, 
            int AController);

        [XmlRpcMethod("FlexV1_Hardware.FindTimeScheduleSets")]
        PrilaRio.dnaFusion.Flex.V1.TypeRecord[] FindTimeScheduleSets(
            string apiKey);

        /// <summary>
        /// setId is a plain int. Nothing here checks that it matches an entry from
        /// FindTimeScheduleSets.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindTimeSchedulesForSet")]
        PrilaRio.dnaFusion.Flex.V1.DNATimeSchedule[] FindTimeSchedulesForSet(
            string apiKey, 
            int setId);
    }

    /// <summary>
    /// Text search under the FlexV1_HardwareInstantSearch prefix. Paged queries return full door or
    /// time-schedule objects, and autocomplete calls return plain strings. criteria is sent as free
    /// text, unchanged.
    /// </summary>
    [System.Reflection.Obfuscation(Exclude=true)]
    public interface IFlexV1_HardwareInstantSearch : IFlexV1_Base, PrilaRio.dnaFusion.Flex.Common.IAFlexService, IXmlRpcProxy {
        
        /// <summary>
        /// pageIndex and pageSize are passed unchanged. Whether pages count from 0 or 1, and how
        /// zero or negative values behave, is decided by the server.
        /// </summary>
        [XmlRpcMethod("FlexV1_HardwareInstantSearch.Doors")]
        PrilaRio.dnaFusion.Flex.V1.DNADoor[] Doors(
            string apiKey, 
            string criteria, 
            int pageIndex, 
            int pageSize);

        /// <summary>
        /// Returns only strings, not DNADoor objects, and takes no paging arguments.
        /// </summary>
        [XmlRpcMethod("FlexV1_HardwareInstantSearch.DoorsAutoComplete")]
        string[] DoorsAutoComplete(
            string apiKey, 
            string criteria);

        [XmlRpcMethod("FlexV1_HardwareInstantSearch.TimeSchedules")]
        PrilaRio.dnaFusion.Flex.V1.DNATimeSchedule[] TimeSchedules(
            string apiKey, 
            string criteria, 
            int pageIndex, 
            int pageSize);

        [XmlRpcMethod("FlexV1_HardwareInstantSearch.TimeSchedulesAutoComplete")]
        string[] TimeSchedulesAutoComplete(
            string apiKey, 
            string criteria);
    }

    /// <summary>
    /// Begin/End form of the instant-search calls. Each Begin adds a callback and state after the
    /// search arguments.
    /// </summary>
    [System.Reflection.Obfuscation(Exclude=true)]
    public interface IFlexV1_HardwareInstantSearch_Async : IFlexV1_Base_Async, PrilaRio.dnaFusion.Flex.Common.IAFlexService_Async, IXmlRpcProxy {
        
        [XmlRpcBegin("FlexV1_HardwareInstantSearch.Doors")]
        IAsyncResult BeginDoors(
            string apiKey, 
            string criteria, 
            int pageIndex, 
            int pageSize, 
            AsyncCallback __Callback, 
            object __UserData);

        /// <summary>
        /// Returns the page of doors. It blocks until the reply arrives if called early.
        /// </summary>
        [XmlRpcEnd]
        PrilaRio.dnaFusion.Flex.V1.DNADoor[] EndDoors(IAsyncResult __AsyncResult);

        [XmlRpcBegin("FlexV1_HardwareInstantSearch.DoorsAutoComplete")]
        IAsyncResult BeginDoorsAutoComplete(
            string apiKey, 
            string criteria, 
            AsyncCallback __Callback, 
            object __UserData);

        [XmlRpcEnd]
        string[] EndDoorsAutoComplete(IAsyncResult __AsyncResult);

        /// <summary>
        /// Same criteria and paging arguments as TimeSchedules, in the same order.
        /// </summary>
        [XmlRpcBegin("FlexV1_HardwareInstantSearch.TimeSchedules")]
        IAsyncResult BeginTimeSchedules(
            string apiKey, 
            string criteria, 
            int pageIndex, 
            int pageSize, 
            AsyncCallback __Callback, 
            object __UserData);

        [XmlRpcEnd]
        PrilaRio.dnaFusion.Flex.V1.DNATimeSchedule[] EndTimeSchedules(IAsyncResult __AsyncResult);

        [XmlRpcBegin("FlexV1_HardwareInstantSearch.TimeSchedulesAutoComplete")]
        IAsyncResult BeginTimeSchedulesAutoComplete(
            string apiKey, 
            string criteria, 
            AsyncCallback __Callback, 
            object __UserData);

        /// <summary>
        /// Returns the suggestion strings for the matching BeginTimeSchedulesAutoComplete call.
        /// </summary>
        [XmlRpcEnd]
        string[] EndTimeSchedulesAutoComplete(IAsyncResult __AsyncResult);
    }

    /// <summary>
    /// Synchronous status queries under the FlexV1_HardwareStatus prefix, covering site connection,
    /// current alarms and hardware status records.
    /// </summary>
    [System.Reflection.Obfuscation(Exclude=true)]
    public interface IFlexV1_HardwareStatus : IFlexV1_Base, PrilaRio.dnaFusion.Flex.Common.IAFlexService, IXmlRpcProxy {
        
        /// <summary>
        /// Sends the site numbers as one array and receives a bool array. The interface itself does
        /// not tie the result's length or order to ASites.
        /// </summary>
        [XmlRpcMethod("FlexV1_HardwareStatus.ConnectedToSites")]
        bool[] ConnectedToSites(
            string apiKey, 
            int[] ASites);

        /// <summary>
        /// Takes only the key. The returned DNAFusionAlarm elements are the same type PendingAlarm
        /// accepts.
        /// </summary>
        [XmlRpcMethod("FlexV1_HardwareStatus.CurrentAlarms")]
        PrilaRio.dnaFusion.Flex.V1.DNAFusionAlarm[] CurrentAlarms(
            string apiKey);

        /// <summary>
        /// AHardware is an array of longs, each wider than the base 32-bit XML-RPC int.
        /// </summary>
        [XmlRpcMethod("FlexV1_HardwareStatus.RetrieveStatus")]
        PrilaRio.dnaFusion.Flex.V1.DNAStatus[] RetrieveStatus(
            string apiKey, 
            long[] AHardware);

        /// <summary>
        /// Adds ALastUpdate to the RetrieveStatus arguments. It is sent as dateTime.iso8601 with no
        /// time zone, so client and server must agree on whether it is local time or UTC.
        /// </summary>
        [XmlRpcMethod("FlexV1_HardwareStatus.RetrieveUpdatedStatus")]
        PrilaRio.dnaFusion.Flex.V1.DNAStatus[] RetrieveUpdatedStatus(
            string apiKey, 
            long[] AHardware, 
            System.DateTime ALastUpdate);
    }
}
