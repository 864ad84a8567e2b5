/*
 * Declares typed XML-RPC client proxies for four groups of remote calls: hardware status, operator
 * log-off and validation, event retrieval and subscription, and paged door and time-schedule
 * searches. Each class derives from FlexV1_Base and offers every call in three forms: a blocking
 * method that passes its own name and arguments to the inherited Invoke and casts the returned
 * object, and a Begin/End pair that hands the same arguments to BeginInvoke and later collects the
 * typed result through EndInvoke. Each call's XmlRpcMethod attribute gives its remote name, which
 * joins the class name and the method name with a dot. None of the classes keeps instance state of
 * its own; only constants are declared. The one ordering rule is that each End method must receive
 * the IAsyncResult returned by its matching Begin method.
 */
namespace PrilaRio.dnaFusion.Flex.V1
{
    using System;
    using System.Reflection;
    
    
    // HardwareStatus interface
    // Library: PrilaRio.dnaFusion.Flex.V1
    [System.Reflection.Obfuscation(Exclude=true)]
    public class FlexV1_HardwareStatus : FlexV1_Base
    {
        /// <summary>
        /// Every proxy class repeats the same version and library constants. Because they are
        /// const, their values are copied into any assembly that reads them at compile time, so
        /// changing them means recompiling those callers too.
        /// </summary>
        [System.NonSerialized()]
        public const string FlexVersion = "1.22";
        
        [System.NonSerialized()]
        public const string FlexLibrary = "PrilaRio.dnaFusion.Flex.V1";
        
        /// <summary>
        /// The attribute gives the wire name. For this method the remote call is
        /// "FlexV1_HardwareStatus.ConnectedToSites", while the string handed to Invoke below is
        /// only the bare C# method name.
        /// </summary>
        [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1_HardwareStatus.ConnectedToSites")]
        public virtual bool[] ConnectedToSites(string apiKey, int[] ASites)
        {
            // Invoke returns object, so the explicit cast fixes the result type. A null result
            // casts to null without error, but a reply of any other shape throws
            // InvalidCastException here rather than inside the base class.
            return ((bool[])(Invoke(this, "ConnectedToSites", apiKey, ASites)));
        }
        
        /// <summary>
        /// Follows the standard Begin/End asynchronous pattern. __Callback runs when the call
        /// completes, and __UserData is handed back through the IAsyncResult's AsyncState.
        /// </summary>
        public virtual System.IAsyncResult BeginConnectedToSites(string apiKey, int[] ASites, System.AsyncCallback __Callback, object __UserData)
        {
            // The array must list the arguments in the same order as the synchronous signature,
            // because XML-RPC parameters are positional and a swapped pair would reach the server
            // in the wrong slots.
            return BeginInvoke("ConnectedToSites", new object[] {
                        apiKey,
                        ASites}, this, __Callback, __UserData);
        }
        
        /// <summary>
        /// Must be given the IAsyncResult that BeginConnectedToSites returned. The generic
        /// EndInvoke yields the result already typed as bool[], so no cast is needed here.
        /// </summary>
        public virtual bool[] EndConnectedToSites(System.IAsyncResult asyncResult)
        {
            return EndInvoke<bool[]>(asyncResult);
        }
        
        /// <summary>
        /// Takes only the key and sends no other arguments, so every call asks for the full current
        /// set.
        /// </summary>
        [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1_HardwareStatus.CurrentAlarms")]
        public virtual DNAFusionAlarm[] CurrentAlarms(string apiKey)
        {
            // As in the other blocking calls, a reply that is not an array of DNAFusionAlarm
            // surfaces here as an InvalidCastException.
            return ((DNAFusionAlarm[])(Invoke(this, "CurrentAlarms", apiKey)));
        }
        
        public virtual System.IAsyncResult BeginCurrentAlarms(string apiKey, System.AsyncCallback __Callback, object __UserData)
        {
            return BeginInvoke("CurrentAlarms", new object[] {
                        apiKey}, this, __Callback, __UserData);
        }
        
        public virtual DNAFusionAlarm[] EndCurrentAlarms(System.IAsyncResult asyncResult)
        {
            return EndInvoke<DNAFusionAlarm[]>(asyncResult);
        }
        
        /// <summary>
        /// The hardware identifiers are passed as a long array and the reply comes back as a
        /// DNAStatus array.
        /// </summary>
        [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1_HardwareStatus.RetrieveStatus")]
        public virtual DNAStatus[] RetrieveStatus(string apiKey, long[] AHardware)
        {
            return ((DNAStatus[])(Invoke(this, "RetrieveStatus", apiKey, AHardware)));
        }
        
        public virtual System.IAsyncResult BeginRetrieveStatus(string apiKey, long[] AHardware, System.AsyncCallback __Callback, object __UserData)
        {
            return BeginInvoke("RetrieveStatus", new object[] {
                        apiKey,
                        AHardware}, this, __Callback, __UserData);
        }
        
        public virtual DNAStatus[] EndRetrieveStatus(System.IAsyncResult asyncResult)
        {
            return EndInvoke<DNAStatus[]>(asyncResult);
        }
        
        /// <summary>
        /// Differs from RetrieveStatus only by the extra DateTime argument, which is sent as a
        /// third positional parameter.
        /// </summary>
        [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1_HardwareStatus.RetrieveUpdatedStatus")]
        public virtual DNAStatus[] RetrieveUpdatedStatus(string apiKey, long[] AHardware, System.DateTime ALastUpdate)
        {
            // ALastUpdate is a value type, so it is boxed into the params array built for Invoke.
            // XML-RPC dateTime values carry no time zone, so its Kind is not conveyed.
            return ((DNAStatus[])(Invoke(this, "RetrieveUpdatedStatus", apiKey, AHardware, ALastUpdate)));
        }
        
        /// <summary>
        /// The asynchronous form carries the same three arguments before the callback and state,
        /// keeping the parameter order of the blocking call.
        /// </summary>
        public virtual System.IAsyncResult BeginRetrieveUpdatedStatus(string apiKey, long[] AHardware, System.DateTime ALastUpdate, System.AsyncCallback __Callback, object __UserData)
        {
            return BeginInvoke("RetrieveUpdatedStatus", new object[] {
                        apiKey,
                        AHardware,
                        ALastUpdate}, this, __Callback, __UserData);
        }
        
        public virtual DNAStatus[] EndRetrieveUpdatedStatus(System.IAsyncResult asyncResult)
        {
            return EndInvoke<DNAStatus[]>(asyncResult);
        }
    }
    
    // Operator interface
    // Library: PrilaRio.dnaFusion.Flex.V1
    [System.Reflection.Obfuscation(Exclude=true)]
    public class FlexV1_Operator : FlexV1_Base
    {
        /// <summary>
        /// Same constant values as in FlexV1_HardwareStatus.
        /// </summary>
        [System.NonSerialized()]
        public const string FlexVersion = "1.22";
        
        [System.NonSerialized()]
        public const string FlexLibrary = "PrilaRio.dnaFusion.Flex.V1";
        
        /// <summary>
        /// Returns nothing. Any failure can reach the caller only as an exception thrown from the
        /// inherited Invoke.
        /// </summary>
        [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1_Operator.LogOff")]
        public virtual void LogOff(string apiKey, string operatorName, string message)
        {
            // The result of Invoke is discarded because the method is declared void.
            Invoke(this, "LogOff", apiKey, operatorName, message);
        }
        
        public virtual System.IAsyncResult BeginLogOff(string apiKey, string operatorName, string message, System.AsyncCallback __Callback, object __UserData)
        {
            return BeginInvoke("LogOff", new object[] {
                        apiKey,
                        operatorName,
                        message}, this, __Callback, __UserData);
        }
        
        /// <summary>
        /// Uses the non-generic EndInvoke because there is no result to convert. It still needs the
        /// matching IAsyncResult so that errors from the finished call can surface.
        /// </summary>
        public virtual void EndLogOff(System.IAsyncResult asyncResult)
        {
            EndInvoke(asyncResult);
        }
        
        /// <summary>
        /// The password is passed on as an ordinary string argument, in third position after the
        /// key and operator name.
        /// </summary>
        [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1_Operator.Validate")]
        public virtual OperatorValidationResult Validate(string apiKey, string operatorName, string password)
        {
            // The cast expects a single OperatorValidationResult rather than an array, unlike most
            // calls in this file.
            return ((OperatorValidationResult)(Invoke(this, "Validate", apiKey, operatorName, password)));
        }
        
        public virtual System.IAsyncResult BeginValidate(string apiKey, string operatorName, string password, System.AsyncCallback __Callback, object __UserData)
        {
            return BeginInvoke("Validate", new object[] {
                        apiKey,
                        operatorName,
                        password}, this, __Callback, __UserData);
        }
        
        public virtual OperatorValidationResult EndValidate(System.IAsyncResult asyncResult)
        {
            return EndInvoke<OperatorValidationResult>(asyncResult);
        }
    }
    
    // Events interface
    // Library: PrilaRio.dnaFusion.Flex.V1
    [System.Reflection.Obfuscation(Exclude=true)]
    public class FlexV1_Events : FlexV1_Base
    {
        [System.NonSerialized()]
        public const string FlexVersion = "1.22";
        
        [System.NonSerialized()]
        public const string FlexLibrary = "PrilaRio.dnaFusion.Flex.V1";
        
        /// <summary>
        /// Five positional arguments go to the server in this order: key, sinceId, maxId, count,
        /// filter. The two long bounds and the int count are boxed value types, and the filter
        /// array is sent as given.
        /// </summary>
        [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1_Events.Get")]
        public virtual DNAFusionEvent[] Get(string apiKey, long sinceId, long maxId, int count, DNAEventFilter[] filter)
        {
            return ((DNAFusionEvent[])(Invoke(this, "Get", apiKey, sinceId, maxId, count, filter)));
        }
        
        public virtual System.IAsyncResult BeginGet(string apiKey, long sinceId, long maxId, int count, DNAEventFilter[] filter, System.AsyncCallback __Callback, object __UserData)
        {
            // The object array keeps the same order as Get's parameters. Swapping sinceId and
            // maxId here would not fail to compile, but the server would receive them in each
            // other's slots.
            return BeginInvoke("Get", new object[] {
                        apiKey,
                        sinceId,
                        maxId,
                        count,
                        filter}, this, __Callback, __UserData);
        }
        
        public virtual DNAFusionEvent[] EndGet(System.IAsyncResult asyncResult)
        {
            return EndInvoke<DNAFusionEvent[]>(asyncResult);
        }
        
        /// <summary>
        /// PredefinedDispatches and RetrieveEventGroups both return TypeRecord arrays, so code
        /// reading their results cannot tell them apart by type alone.
        /// </summary>
        [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1_Events.PredefinedDispatches")]
        public virtual TypeRecord[] PredefinedDispatches(string apiKey)
        {
            return ((TypeRecord[])(Invoke(this, "PredefinedDispatches", apiKey)));
        }
        
        public virtual System.IAsyncResult BeginPredefinedDispatches(string apiKey, System.AsyncCallback __Callback, object __UserData)
        {
            return BeginInvoke("PredefinedDispatches", new object[] {
                        apiKey}, this, __Callback, __UserData);
        }
        
        public virtual TypeRecord[] EndPredefinedDispatches(System.IAsyncResult asyncResult)
        {
            return EndInvoke<TypeRecord[]>(asyncResult);
        }
        
        /// <summary>
        /// Takes only the key and returns the full array of DNAEventDescription records.
        /// </summary>
        [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1_Events.RetrieveEventDescriptions")]
        public virtual DNAEventDescription[] RetrieveEventDescriptions(string apiKey)
        {
            return ((DNAEventDescription[])(Invoke(this, "RetrieveEventDescriptions", apiKey)));
        }
        
        public virtual System.IAsyncResult BeginRetrieveEventDescriptions(string apiKey, System.AsyncCallback __Callback, object __UserData)
        {
            return BeginInvoke("RetrieveEventDescriptions", new object[] {
                        apiKey}, this, __Callback, __UserData);
        }
        
        public virtual DNAEventDescription[] EndRetrieveEventDescriptions(System.IAsyncResult asyncResult)
        {
            return EndInvoke<DNAEventDescription[]>(asyncResult);
        }
        
        [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1_Events.RetrieveEventGroups")]
        public virtual TypeRecord[] RetrieveEventGroups(string apiKey)
        {
            return ((TypeRecord[])(Invoke(this, "RetrieveEventGroups", apiKey)));
        }
        
        public virtual System.IAsyncResult BeginRetrieveEventGroups(string apiKey, System.AsyncCallback __Callback, object __UserData)
        {
            return BeginInvoke("RetrieveEventGroups", new object[] {
                        apiKey}, this, __Callback, __UserData);
        }
        
        public virtual TypeRecord[] EndRetrieveEventGroups(System.IAsyncResult asyncResult)
        {
            return EndInvoke<TypeRecord[]>(asyncResult);
        }
        
        /// <summary>
        /// The enum-mapping attribute makes XML-RPC.NET send enum values as their names instead of
        /// their integer values. Renaming a SubscribeTo member therefore changes what the server
        /// receives.
        /// </summary>
        [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1_Events.Subscribe")]
        [CookComputing.XmlRpc.XmlRpcEnumMappingAttribute(CookComputing.XmlRpc.EnumMapping.String)]
        public virtual void Subscribe(string apiKey, string serviceUrl, SubscribeTo subscribeTo)
        {
            // The serviceUrl string is passed through unchanged.
            Invoke(this, "Subscribe", apiKey, serviceUrl, subscribeTo);
        }
        
        public virtual System.IAsyncResult BeginSubscribe(string apiKey, string serviceUrl, SubscribeTo subscribeTo, System.AsyncCallback __Callback, object __UserData)
        {
            // The asynchronous form builds its argument array by hand; whether the string enum
            // mapping also applies to this path depends on the base BeginInvoke, not on the
            // attribute shown above.
            return BeginInvoke("Subscribe", new object[] {
                        apiKey,
                        serviceUrl,
                        subscribeTo}, this, __Callback, __UserData);
        }
        
        public virtual void EndSubscribe(System.IAsyncResult asyncResult)
        {
            EndInvoke(asyncResult);
        }
        
        [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1_Events.Unsubscribe")]
        public virtual void Unsubscribe(string apiKey)
        {
            // Sends only the key, so no URL or SubscribeTo value is passed.
            Invoke(this, "Unsubscribe", apiKey);
        }
        
        public virtual System.IAsyncResult BeginUnsubscribe(string apiKey, System.AsyncCallback __Callback, object __UserData)
        {
            return BeginInvoke("Unsubscribe", new object[] {
                        apiKey}, this, __Callback, __UserData);
        }
        
        public virtual void EndUnsubscribe(System.IAsyncResult asyncResult)
        {
            EndInvoke(asyncResult);
        }
    }
    
    // HardwareInstantSearch interface
    // Library: PrilaRio.dnaFusion.Flex.V1
    [System.Reflection.Obfuscation(Exclude=true)]
    public class FlexV1_HardwareInstantSearch : FlexV1_Base
    {
        [System.NonSerialized()]
        public const string FlexVersion = "1.22";
        
        [System.NonSerialized()]
        public const string FlexLibrary = "PrilaRio.dnaFusion.Flex.V1";
        
        /// <summary>
        /// Paged search. pageIndex and pageSize go to the server unchanged, with no range check
        /// here, so zero or negative values reach the remote side as given.
        /// </summary>
        [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1_HardwareInstantSearch.Doors")]
        public virtual DNADoor[] Doors(string apiKey, string criteria, int pageIndex, int pageSize)
        {
            // The criteria string is passed as is and may be null. The reply is cast to a DNADoor
            // array.
            return ((DNADoor[])(Invoke(this, "Doors", apiKey, criteria, pageIndex, pageSize)));
        }
        
        public virtual System.IAsyncResult BeginDoors(string apiKey, string criteria, int pageIndex, int pageSize, System.AsyncCallback __Callback, object __UserData)
        {
            return BeginInvoke("Doors", new object[] {
                        apiKey,
                        criteria,
                        pageIndex,
                        pageSize}, this, __Callback, __UserData);
        }
        
        public virtual DNADoor[] EndDoors(System.IAsyncResult asyncResult)
        {
            return EndInvoke<DNADoor[]>(asyncResult);
        }
        
        /// <summary>
        /// Returns plain strings rather than DNADoor records, and takes no paging arguments.
        /// </summary>
        [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1_HardwareInstantSearch.DoorsAutoComplete")]
        public virtual string[] DoorsAutoComplete(string apiKey, string criteria)
        {
            return ((string[])(Invoke(this, "DoorsAutoComplete", apiKey, criteria)));
        }
        
        public virtual System.IAsyncResult BeginDoorsAutoComplete(string apiKey, string criteria, System.AsyncCallback __Callback, object __UserData)
        {
            return BeginInvoke("DoorsAutoComplete", new object[] {
                        apiKey,
                        criteria}, this, __Callback, __UserData);
        }
        
        public virtual string[] EndDoorsAutoComplete(System.IAsyncResult asyncResult)
        {
            return EndInvoke<string[]>(asyncResult);
        }
        
        /// <summary>
        /// Same shape as Doors, with the same positional order of key, criteria, pageIndex and
        /// pageSize, but the reply is cast to DNATimeSchedule.
        /// </summary>
        [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1_HardwareInstantSearch.TimeSchedules")]
        public virtual DNATimeSchedule[] TimeSchedules(string apiKey, string criteria, int pageIndex, int pageSize)
        {
            return ((DNATimeSchedule[])(Invoke(this, "TimeSchedules", apiKey, criteria, pageIndex, pageSize)));
        }
        
        public virtual System.IAsyncResult BeginTimeSchedules(string apiKey, string criteria, int pageIndex, int pageSize, System.AsyncCallback __Callback, object __UserData)
        {
            return BeginInvoke("TimeSchedules", new object[] {
                        apiKey,
                        criteria,
                        pageIndex,
                        pageSize}, this, __Callback, __UserData);
        }
        
        public virtual DNATimeSchedule[] EndTimeSchedules(System.IAsyncResult asyncResult)
        {
            return EndInvoke<DNATimeSchedule[]>(asyncResult);
        }
        
        /// <summary>
        /// Mirrors DoorsAutoComplete for time schedules, using the same two-argument signature and
        /// a string-array reply.
        /// </summary>
        [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1_HardwareInstantSearch.TimeSchedulesAutoComplete")]
        public virtual string[] TimeSchedulesAutoComplete(string apiKey, string criteria)
        {
            return ((string[])(Invoke(this, "TimeSchedulesAutoComplete", apiKey, criteria)));
        }
        
        public virtual System.IAsyncResult BeginTimeSchedulesAutoComplete(string apiKey, string criteria, System.AsyncCallback __Callback, object __UserData)
        {
            return BeginInvoke("TimeSchedulesAutoComplete", new object[] {
                        apiKey,
                        criteria}, this, __Callback, __UserData);
        }
        
        /// <summary>
        /// Like every End method here, it must be called once with the IAsyncResult from the
        /// matching Begin call, BeginTimeSchedulesAutoComplete.
        /// </summary>
        public virtual string[] EndTimeSchedulesAutoComplete(System.IAsyncResult asyncResult)
        {
            return EndInvoke<string[]>(asyncResult);
        }
    }
}
