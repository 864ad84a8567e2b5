using System;
using System.Linq;

using CookComputing.XmlRpc;

namespace PrilaRio.dnaFusion.Flex.V1
{
	/// <summary>
	/// FlexV1_InfoReady: information and history query methods of the Flex v1 API web service layer.
	/// </summary>
	[System.Reflection.Obfuscation(Exclude = true)]
	public class FlexV1_InfoReady : FlexV1_Base
	{
		[NonSerialized]
		public const string FlexVersion = "1.22";
		[NonSerialized]
		public const string FlexLibrary = "PrilaRio.dnaFusion.Flex.V1";

		#region Property/Method Definitions
		
		/// <summary>
		/// FlexV1_InfoReady.CredentialTraceHistory 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="skip">value for property 'skip'(Db rows to skip before taking 'take' amount.)</param>
		/// <param name="take">value for property 'take'(End row to fetch 'from' the beginning.)</param>
		/// <param name="credentialId">value for property 'credentialId'(CardID value of the entity to query.)</param>
		/// <param name="startDate">value for property 'startDate'(StartEventDateTime (UTC) of the EventLog query result.)</param>
		/// <param name="stopDate">value for property 'stopDate'(StopEventDateTime (UTC) of the EventLog query result.)</param>
		/// <param name="filterInAccessGrantedEvents">value for property
		/// 'filterInAccessGrantedEvents'(</param>
		/// <param name="filterInAccessDeniedEvents">value for property
		/// 'filterInAccessDeniedEvents'(</param>
		/// <returns>value for property 'DNATraceHistory[]'()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.CredentialTraceHistory")]
		public virtual DNATraceHistory[] CredentialTraceHistory(string apiKey, int skip, int take, int credentialId, DateTime startDate, DateTime stopDate, bool filterInAccessGrantedEvents, bool filterInAccessDeniedEvents) 
		{
			// The string passed to Invoke is how XML-RPC.NET finds this method and reads its
			// XmlRpcMethod attribute for the remote name. It has to stay equal to the C# method
			// name, so renaming the method without changing the string breaks the call at run time
			// rather than at compile time. The object array is sent positionally, so its order
			// must match the parameter list and the order the server expects. startDate and
			// stopDate go out as XML-RPC dateTime values, which carry no time zone, so pass them
			// already in UTC as the parameter docs state. The cast assumes the reply deserializes
			// to DNATraceHistory[]; any other shape fails with an exception.
			return (DNATraceHistory[])this.Invoke(this, "CredentialTraceHistory", new object[] { apiKey, skip, take, credentialId, startDate, stopDate, filterInAccessGrantedEvents, filterInAccessDeniedEvents});
		}
		
		/// <summary>
		/// This is the asynchronous start of CredentialTraceHistory. The arguments must be the same
		/// values in the same order as the blocking form. The callback and user data are handed
		/// through to the proxy, and the returned IAsyncResult must later be passed to
		/// EndCredentialTraceHistory to collect the rows or surface any fault.
		/// </summary>
		public virtual IAsyncResult BeginCredentialTraceHistory(string apiKey, int skip, int take, int credentialId, DateTime startDate, DateTime stopDate, bool filterInAccessGrantedEvents, bool filterInAccessDeniedEvents, AsyncCallback __Callback, object __UserData) 
		{
			return this.BeginInvoke("CredentialTraceHistory", new object[] { apiKey, skip, take, credentialId, startDate, stopDate, filterInAccessGrantedEvents, filterInAccessDeniedEvents}, this, __Callback, __UserData);
		}
		
		public virtual DNATraceHistory[] EndCredentialTraceHistory(IAsyncResult asyncResult) 
		{
			// The generic type given to EndInvoke must match the blocking form's return type, or
			// the reply is converted to the wrong type.
			return base.EndInvoke<DNATraceHistory[]>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.CredentialTraceHistoryCount 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="credentialId">value for property 'credentialId'(CardID value of the entity to query.)</param>
		/// <param name="startDate">value for property 'startDate'(StartEventDateTime (UTC) of the EventLog query result.)</param>
		/// <param name="stopDate">value for property 'stopDate'(StopEventDateTime (UTC) of the EventLog query result.)</param>
		/// <param name="filterInAccessGrantedEvents">value for property
		/// 'filterInAccessGrantedEvents'(</param>
		/// <param name="filterInAccessDeniedEvents">value for property
		/// 'filterInAccessDeniedEvents'(</param>
		/// <returns>value for property ''()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.CredentialTraceHistoryCount")]
		public virtual Int32 CredentialTraceHistoryCount(string apiKey, int credentialId, DateTime startDate, DateTime stopDate, bool filterInAccessGrantedEvents, bool filterInAccessDeniedEvents) 
		{
			// This is the count form of CredentialTraceHistory. It takes the same filters but no
			// skip or take, so it reports the total size of the result set, which can be used to
			// work out how many pages to request. For example, a count of 250 with take 100 needs
			// calls with skip 0, 100 and 200. The reply is unboxed directly to int, so it must
			// arrive as an XML-RPC int.
			return (int)this.Invoke(this, "CredentialTraceHistoryCount", new object[] { apiKey, credentialId, startDate, stopDate, filterInAccessGrantedEvents, filterInAccessDeniedEvents});
		}
		
		public virtual IAsyncResult BeginCredentialTraceHistoryCount(string apiKey, int credentialId, DateTime startDate, DateTime stopDate, bool filterInAccessGrantedEvents, bool filterInAccessDeniedEvents, AsyncCallback __Callback, object __UserData) 
		{
			// The argument order here must match CredentialTraceHistoryCount, which has no skip or
			// take.
			return this.BeginInvoke("CredentialTraceHistoryCount", new object[] { apiKey, credentialId, startDate, stopDate, filterInAccessGrantedEvents, filterInAccessDeniedEvents}, this, __Callback, __UserData);
		}
		
		public virtual Int32 EndCredentialTraceHistoryCount(IAsyncResult asyncResult) 
		{
			// The reply must be an XML-RPC int. A reply of any other type fails in the conversion,
			// not with a zero count.
			return base.EndInvoke<int>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.DoorTraceHistory 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="skip">value for property 'skip'(Db rows to skip before taking 'take' amount.)</param>
		/// <param name="take">value for property 'take'(End row to fetch 'from' the beginning.)</param>
		/// <param name="site">value for property 'site'(Site value of the entity to query.)</param>
		/// <param name="controller">value for property 'controller'(Controller value of the entity to
		/// query.)</param>
		/// <param name="door">value for property 'door'(Door value of the entity to query.)</param>
		/// <param name="startDate">value for property 'startDate'(StartEventDateTime (UTC) of the EventLog query result.)</param>
		/// <param name="stopDate">value for property 'stopDate'(StopEventDateTime (UTC) of the EventLog query result.)</param>
		/// <param name="accessOnly">value for property 'accessOnly'(</param>
		/// <param name="filterInAccessGrantedEvents">value for property
		/// 'filterInAccessGrantedEvents'(</param>
		/// <param name="filterInAccessDeniedEvents">value for property
		/// 'filterInAccessDeniedEvents'(</param>
		/// <returns>value for property 'DNATraceHistory[]'()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.DoorTraceHistory")]
		public virtual DNATraceHistory[] DoorTraceHistory(string apiKey, int skip, int take, int site, int controller, int door, DateTime startDate, DateTime stopDate, bool accessOnly, bool filterInAccessGrantedEvents, bool filterInAccessDeniedEvents) 
		{
			// This call adds accessOnly in front of the two event filters. The positional array
			// must keep accessOnly ninth, before the granted and denied flags, because swapping
			// two bools here still compiles but changes the query.
			return (DNATraceHistory[])this.Invoke(this, "DoorTraceHistory", new object[] { apiKey, skip, take, site, controller, door, startDate, stopDate, accessOnly, filterInAccessGrantedEvents, filterInAccessDeniedEvents});
		}
		
		public virtual IAsyncResult BeginDoorTraceHistory(string apiKey, int skip, int take, int site, int controller, int door, DateTime startDate, DateTime stopDate, bool accessOnly, bool filterInAccessGrantedEvents, bool filterInAccessDeniedEvents, AsyncCallback __Callback, object __UserData) 
		{
			// The order of site, controller and door, and of the three bools, must match
			// DoorTraceHistory exactly.
			return this.BeginInvoke("DoorTraceHistory", new object[] { apiKey, skip, take, site, controller, door, startDate, stopDate, accessOnly, filterInAccessGrantedEvents, filterInAccessDeniedEvents}, this, __Callback, __UserData);
		}
		
		public virtual DNATraceHistory[] EndDoorTraceHistory(IAsyncResult asyncResult) 
		{
			return base.EndInvoke<DNATraceHistory[]>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.DoorTraceHistoryCount 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="site">value for property 'site'(Site value of the entity to query.)</param>
		/// <param name="controller">value for property 'controller'(Controller value of the entity to
		/// query.)</param>
		/// <param name="door">value for property 'door'(Door value of the entity to query.)</param>
		/// <param name="startDate">value for property 'startDate'(StartEventDateTime (UTC) of the EventLog query result.)</param>
		/// <param name="stopDate">value for property 'stopDate'(StopEventDateTime (UTC) of the EventLog query result.)</param>
		/// <param name="accessOnly">value for property 'accessOnly'(</param>
		/// <param name="filterInAccessGrantedEvents">value for property
		/// 'filterInAccessGrantedEvents'(</param>
		/// <param name="filterInAccessDeniedEvents">value for property
		/// 'filterInAccessDeniedEvents'(</param>
		/// <returns>value for property ''()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.DoorTraceHistoryCount")]
		public virtual Int32 DoorTraceHistoryCount(string apiKey, int site, int controller, int door, DateTime startDate, DateTime stopDate, bool accessOnly, bool filterInAccessGrantedEvents, bool filterInAccessDeniedEvents) 
		{
			// This is the count form of DoorTraceHistory, with skip and take dropped and the other
			// arguments kept in the same relative order.
			return (int)this.Invoke(this, "DoorTraceHistoryCount", new object[] { apiKey, site, controller, door, startDate, stopDate, accessOnly, filterInAccessGrantedEvents, filterInAccessDeniedEvents});
		}
		
		public virtual IAsyncResult BeginDoorTraceHistoryCount(string apiKey, int site, int controller, int door, DateTime startDate, DateTime stopDate, bool accessOnly, bool filterInAccessGrantedEvents, bool filterInAccessDeniedEvents, AsyncCallback __Callback, object __UserData) 
		{
			return this.BeginInvoke("DoorTraceHistoryCount", new object[] { apiKey, site, controller, door, startDate, stopDate, accessOnly, filterInAccessGrantedEvents, filterInAccessDeniedEvents}, this, __Callback, __UserData);
		}
		
		public virtual Int32 EndDoorTraceHistoryCount(IAsyncResult asyncResult) 
		{
			return base.EndInvoke<int>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.HardwareTraceHistory 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="skip">value for property 'skip'(Db rows to skip before taking 'take' amount.)</param>
		/// <param name="take">value for property 'take'(End row to fetch 'from' the beginning.)</param>
		/// <param name="hardwareType">value for property 'hardwareType'(dnaInventoryType enumeration of
		/// the entity to query.)</param>
		/// <param name="site">value for property 'site'(Site enumeration value of the entity to query.)</param>
		/// <param name="controller">value for property 'controller'(Controller enumeration value of the
		/// entity to query.)</param>
		/// <param name="subController">value for property 'subController'(SubController enumeration value
		/// of the entity to query.)</param>
		/// <param name="point">value for property 'point'(Point enumeration value of the entity to
		/// query.)</param>
		/// <param name="startDate">value for property 'startDate'(StartEventDateTime (UTC) of the EventLog query result.)</param>
		/// <param name="stopDate">value for property 'stopDate'(StopEventDateTime (UTC) of the EventLog query result.)</param>
		/// <returns>value for property 'DNATraceHistory[]'()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.HardwareTraceHistory")]
		[XmlRpcEnumMapping(EnumMapping.Number)]
		public virtual DNATraceHistory[] HardwareTraceHistory(string apiKey, int skip, int take, DNAHardwareType hardwareType, int site, int controller, int subController, int point, DateTime startDate, DateTime stopDate) 
		{
			// The enum is sent as its integer value, not its name, because of the
			// XmlRpcEnumMapping(EnumMapping.Number) attribute on this method. The server therefore
			// matches on the numeric values of DNAHardwareType, so renumbering that enum changes
			// which hardware type is queried even though this code compiles unchanged.
			return (DNATraceHistory[])this.Invoke(this, "HardwareTraceHistory", new object[] { apiKey, skip, take, hardwareType, site, controller, subController, point, startDate, stopDate});
		}
		
		public virtual IAsyncResult BeginHardwareTraceHistory(string apiKey, int skip, int take, DNAHardwareType hardwareType, int site, int controller, int subController, int point, DateTime startDate, DateTime stopDate, AsyncCallback __Callback, object __UserData) 
		{
			// The same numeric enum mapping applies to the asynchronous call through its XML-RPC
			// method definition. The argument order must match HardwareTraceHistory.
			return this.BeginInvoke("HardwareTraceHistory", new object[] { apiKey, skip, take, hardwareType, site, controller, subController, point, startDate, stopDate}, this, __Callback, __UserData);
		}
		
		public virtual DNATraceHistory[] EndHardwareTraceHistory(IAsyncResult asyncResult) 
		{
			return base.EndInvoke<DNATraceHistory[]>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.HardwareTraceHistoryCount 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="hardwareType">value for property 'hardwareType'(dnaInventoryType enumeration of
		/// the entity to query.)</param>
		/// <param name="site">value for property 'site'(Site enumeration value of the entity to query.)</param>
		/// <param name="controller">value for property 'controller'(Controller enumeration value of the
		/// entity to query.)</param>
		/// <param name="subController">value for property 'subController'(SubController enumeration value
		/// of the entity to query.)</param>
		/// <param name="point">value for property 'point'(Point enumeration value of the entity to
		/// query.)</param>
		/// <param name="startDate">value for property 'startDate'(StartEventDateTime (UTC) of the EventLog query result.)</param>
		/// <param name="stopDate">value for property 'stopDate'(StopEventDateTime (UTC) of the EventLog query result.)</param>
		/// <returns>value for property ''()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.HardwareTraceHistoryCount")]
		[XmlRpcEnumMapping(EnumMapping.Number)]
		public virtual Int32 HardwareTraceHistoryCount(string apiKey, DNAHardwareType hardwareType, int site, int controller, int subController, int point, DateTime startDate, DateTime stopDate) 
		{
			// As in HardwareTraceHistory, the number mapping sends hardwareType as an integer. The
			// count and list forms must agree on the enum's numeric values, or the count will not
			// describe the same set of rows the list returns.
			return (int)this.Invoke(this, "HardwareTraceHistoryCount", new object[] { apiKey, hardwareType, site, controller, subController, point, startDate, stopDate});
		}
		
		public virtual IAsyncResult BeginHardwareTraceHistoryCount(string apiKey, DNAHardwareType hardwareType, int site, int controller, int subController, int point, DateTime startDate, DateTime stopDate, AsyncCallback __Callback, object __UserData) 
		{
			return this.BeginInvoke("HardwareTraceHistoryCount", new object[] { apiKey, hardwareType, site, controller, subController, point, startDate, stopDate}, this, __Callback, __UserData);
		}
		
		public virtual Int32 EndHardwareTraceHistoryCount(IAsyncResult asyncResult) 
		{
			return base.EndInvoke<int>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.HasAccessToByCredential 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="skip">value for property 'skip'(Db rows to skip before taking 'take' amount.)</param>
		/// <param name="take">value for property 'take'(End row to fetch 'from' the beginning.)</param>
		/// <param name="userId">value for property 'userId'(UserID (corresponding to the 'Key' property)
		/// value of the entity to query.)</param>
		/// <param name="credentialId">value for property 'credentialId'(CardID value of the entity to
		/// query.)</param>
		/// <returns>value for property 'DNAHasAccessTo[]'()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.HasAccessToByCredential")]
		public virtual DNAHasAccessTo[] HasAccessToByCredential(string apiKey, int skip, int take, int userId, int credentialId) 
		{
			// userId and credentialId are both ints sent by position. Swapping them compiles
			// without error but queries a different entity.
			return (DNAHasAccessTo[])this.Invoke(this, "HasAccessToByCredential", new object[] { apiKey, skip, take, userId, credentialId});
		}
		
		public virtual IAsyncResult BeginHasAccessToByCredential(string apiKey, int skip, int take, int userId, int credentialId, AsyncCallback __Callback, object __UserData) 
		{
			return this.BeginInvoke("HasAccessToByCredential", new object[] { apiKey, skip, take, userId, credentialId}, this, __Callback, __UserData);
		}
		
		public virtual DNAHasAccessTo[] EndHasAccessToByCredential(IAsyncResult asyncResult) 
		{
			return base.EndInvoke<DNAHasAccessTo[]>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.HasAccessToByCredentialCount 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="userId">value for property 'userId'(UserID (corresponding to the 'Key' property)
		/// value of the entity to query.)</param>
		/// <param name="credentialId">value for property 'credentialId'(CardID value of the entity to
		/// query.)</param>
		/// <returns>value for property ''()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.HasAccessToByCredentialCount")]
		public virtual Int32 HasAccessToByCredentialCount(string apiKey, int userId, int credentialId) 
		{
			// This is the count form of HasAccessToByCredential. Keep userId before credentialId,
			// as in the list form.
			return (int)this.Invoke(this, "HasAccessToByCredentialCount", new object[] { apiKey, userId, credentialId});
		}
		
		public virtual IAsyncResult BeginHasAccessToByCredentialCount(string apiKey, int userId, int credentialId, AsyncCallback __Callback, object __UserData) 
		{
			return this.BeginInvoke("HasAccessToByCredentialCount", new object[] { apiKey, userId, credentialId}, this, __Callback, __UserData);
		}
		
		public virtual Int32 EndHasAccessToByCredentialCount(IAsyncResult asyncResult) 
		{
			return base.EndInvoke<int>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.HasAccessToByPersonnel 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="skip">value for property 'skip'(Db rows to skip before taking 'take' amount.)</param>
		/// <param name="take">value for property 'take'(End row to fetch 'from' the beginning.)</param>
		/// <param name="userId">value for property 'userId'(UserID (corresponding to the 'Key' property)
		/// value of the entity to query.)</param>
		/// <returns>value for property 'DNAHasAccessTo[]'()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.HasAccessToByPersonnel")]
		public virtual DNAHasAccessTo[] HasAccessToByPersonnel(string apiKey, int skip, int take, int userId) 
		{
			// Only userId identifies the person here. skip and take page through the access rows
			// the server returns for that user.
			return (DNAHasAccessTo[])this.Invoke(this, "HasAccessToByPersonnel", new object[] { apiKey, skip, take, userId});
		}
		
		public virtual IAsyncResult BeginHasAccessToByPersonnel(string apiKey, int skip, int take, int userId, AsyncCallback __Callback, object __UserData) 
		{
			return this.BeginInvoke("HasAccessToByPersonnel", new object[] { apiKey, skip, take, userId}, this, __Callback, __UserData);
		}
		
		public virtual DNAHasAccessTo[] EndHasAccessToByPersonnel(IAsyncResult asyncResult) 
		{
			return base.EndInvoke<DNAHasAccessTo[]>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.HasAccessToByPersonnelCount 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="userId">value for property 'userId'(UserID (corresponding to the 'Key' property)
		/// value of the entity to query.)</param>
		/// <returns>value for property ''()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.HasAccessToByPersonnelCount")]
		public virtual Int32 HasAccessToByPersonnelCount(string apiKey, int userId) 
		{
			return (int)this.Invoke(this, "HasAccessToByPersonnelCount", new object[] { apiKey, userId});
		}
		
		public virtual IAsyncResult BeginHasAccessToByPersonnelCount(string apiKey, int userId, AsyncCallback __Callback, object __UserData) 
		{
			return this.BeginInvoke("HasAccessToByPersonnelCount", new object[] { apiKey, userId}, this, __Callback, __UserData);
		}
		
		public virtual Int32 EndHasAccessToByPersonnelCount(IAsyncResult asyncResult) 
		{
			return base.EndInvoke<int>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.LastUsed 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="skip">value for property 'skip'(Db rows to skip before taking 'take' amount.)</param>
		/// <param name="take">value for property 'take'(End row to fetch 'from' the beginning.)</param>
		/// <param name="personnelGroup">value for property 'personnelGroup'(PersonnelGroupIDX (key) value
		/// of the entity to query.)</param>
		/// <returns>value for property 'DNALastUsed[]'()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.LastUsed")]
		public virtual DNALastUsed[] LastUsed(string apiKey, int skip, int take, int personnelGroup) 
		{
			// personnelGroup is the group key, per the parameter docs, and is sent positionally
			// after skip and take.
			return (DNALastUsed[])this.Invoke(this, "LastUsed", new object[] { apiKey, skip, take, personnelGroup});
		}
		
		public virtual IAsyncResult BeginLastUsed(string apiKey, int skip, int take, int personnelGroup, AsyncCallback __Callback, object __UserData) 
		{
			return this.BeginInvoke("LastUsed", new object[] { apiKey, skip, take, personnelGroup}, this, __Callback, __UserData);
		}
		
		public virtual DNALastUsed[] EndLastUsed(IAsyncResult asyncResult) 
		{
			return base.EndInvoke<DNALastUsed[]>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.LastUsedCount 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="personnelGroup">value for property 'personnelGroup'(PersonnelGroupIDX (key) value
		/// of the entity to query.)</param>
		/// <returns>value for property ''()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.LastUsedCount")]
		public virtual Int32 LastUsedCount(string apiKey, int personnelGroup) 
		{
			return (int)this.Invoke(this, "LastUsedCount", new object[] { apiKey, personnelGroup});
		}
		
		public virtual IAsyncResult BeginLastUsedCount(string apiKey, int personnelGroup, AsyncCallback __Callback, object __UserData) 
		{
			return this.BeginInvoke("LastUsedCount", new object[] { apiKey, personnelGroup}, this, __Callback, __UserData);
		}
		
		public virtual Int32 EndLastUsedCount(IAsyncResult asyncResult) 
		{
			return base.EndInvoke<int>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.LegacyCredentialTraceHistory 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="skip">value for property 'skip'(Db rows to skip before taking 'take' amount.)</param>
		/// <param name="take">value for property 'take'(End row to fetch 'from' the beginning.)</param>
		/// <param name="cardNumber">value for property 'cardNumber'(Credential ID# attribute (not Key)
		/// value of the entity to query.)</param>
		/// <param name="startDate">value for property 'startDate'(StartEventDateTime (UTC) of the EventLog query result.)</param>
		/// <param name="stopDate">value for property 'stopDate'(StopEventDateTime (UTC) of the EventLog query result.)</param>
		/// <param name="filterInAccessGrantedEvents">value for property
		/// 'filterInAccessGrantedEvents'(</param>
		/// <param name="filterInAccessDeniedEvents">value for property
		/// 'filterInAccessDeniedEvents'(</param>
		/// <returns>value for property 'DNATraceHistory[]'()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.LegacyCredentialTraceHistory")]
		public virtual DNATraceHistory[] LegacyCredentialTraceHistory(string apiKey, int skip, int take, string cardNumber, DateTime startDate, DateTime stopDate, bool filterInAccessGrantedEvents, bool filterInAccessDeniedEvents) 
		{
			// Unlike CredentialTraceHistory, the card is identified by a string cardNumber rather
			// than an int key. The two methods are not interchangeable even for the same card.
			return (DNATraceHistory[])this.Invoke(this, "LegacyCredentialTraceHistory", new object[] { apiKey, skip, take, cardNumber, startDate, stopDate, filterInAccessGrantedEvents, filterInAccessDeniedEvents});
		}
		
		public virtual IAsyncResult BeginLegacyCredentialTraceHistory(string apiKey, int skip, int take, string cardNumber, DateTime startDate, DateTime stopDate, bool filterInAccessGrantedEvents, bool filterInAccessDeniedEvents, AsyncCallback __Callback, object __UserData) 
		{
			return this.BeginInvoke("LegacyCredentialTraceHistory", new object[] { apiKey, skip, take, cardNumber, startDate, stopDate, filterInAccessGrantedEvents, filterInAccessDeniedEvents}, this, __Callback, __UserData);
		}
		
		public virtual DNATraceHistory[] EndLegacyCredentialTraceHistory(IAsyncResult asyncResult) 
		{
			return base.EndInvoke<DNATraceHistory[]>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.LegacyCredentialTraceHistoryCount 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="cardNumber">value for property 'cardNumber'(Credential ID# attribute (not Key)
		/// value of the entity to query.)</param>
		/// <param name="startDate">value for property 'startDate'(StartEventDateTime (UTC) of the EventLog query result.)</param>
		/// <param name="stopDate">value for property 'stopDate'(StopEventDateTime (UTC) of the EventLog query result.)</param>
		/// <param name="filterInAccessGrantedEvents">value for property
		/// 'filterInAccessGrantedEvents'(</param>
		/// <param name="filterInAccessDeniedEvents">value for property
		/// 'filterInAccessDeniedEvents'(</param>
		/// <returns>value for property ''()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.LegacyCredentialTraceHistoryCount")]
		public virtual Int32 LegacyCredentialTraceHistoryCount(string apiKey, string cardNumber, DateTime startDate, DateTime stopDate, bool filterInAccessGrantedEvents, bool filterInAccessDeniedEvents) 
		{
			// This is the count form of LegacyCredentialTraceHistory. cardNumber stays a string
			// and takes the second position, after apiKey.
			return (int)this.Invoke(this, "LegacyCredentialTraceHistoryCount", new object[] { apiKey, cardNumber, startDate, stopDate, filterInAccessGrantedEvents, filterInAccessDeniedEvents});
		}
		
		public virtual IAsyncResult BeginLegacyCredentialTraceHistoryCount(string apiKey, string cardNumber, DateTime startDate, DateTime stopDate, bool filterInAccessGrantedEvents, bool filterInAccessDeniedEvents, AsyncCallback __Callback, object __UserData) 
		{
			return this.BeginInvoke("LegacyCredentialTraceHistoryCount", new object[] { apiKey, cardNumber, startDate, stopDate, filterInAccessGrantedEvents, filterInAccessDeniedEvents}, this, __Callback, __UserData);
		}
		
		public virtual Int32 EndLegacyCredentialTraceHistoryCount(IAsyncResult asyncResult) 
		{
			return base.EndInvoke<int>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.NonUse 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="skip">value for property 'skip'(Db rows to skip before taking 'take' amount.)</param>
		/// <param name="take">value for property 'take'(End row to fetch 'from' the beginning.)</param>
		/// <param name="personnelGroup">value for property 'personnelGroup'(PersonnelGroupIDX (key) value
		/// of the entity to query.)</param>
		/// <param name="eventDateTime">value for property 'eventDateTime'(The CutoffDateTime (UTC) of the
		/// last_used event log query result.)</param>
		/// <param name="personnelTypes">value for property 'personnelTypes'()</param>
		/// <param name="cardTypes">value for property 'cardTypes'()</param>
		/// <param name="packedAddresses">value for property 'packedAddresses'(Array of reader addresses
		/// for target of our search.)</param>
		/// <param name="onlyActiveCards">value for property 'onlyActiveCards'(Filter out cards that have
		/// never been used.)</param>
		/// <returns>value for property 'DNANonUse[]'()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.NonUse")]
		public virtual DNANonUse[] NonUse(string apiKey, int skip, int take, int personnelGroup, DateTime eventDateTime, int[] personnelTypes, int[] cardTypes, long[] packedAddresses, bool onlyActiveCards) 
		{
			// personnelTypes, cardTypes and packedAddresses are sent as XML-RPC arrays in this
			// order. packedAddresses is long[], so its elements are 64-bit values rather than the
			// int used for the other two arrays. eventDateTime is a single cutoff, in UTC per the
			// parameter docs, and not a start and stop range.
			return (DNANonUse[])this.Invoke(this, "NonUse", new object[] { apiKey, skip, take, personnelGroup, eventDateTime, personnelTypes, cardTypes, packedAddresses, onlyActiveCards});
		}
		
		public virtual IAsyncResult BeginNonUse(string apiKey, int skip, int take, int personnelGroup, DateTime eventDateTime, int[] personnelTypes, int[] cardTypes, long[] packedAddresses, bool onlyActiveCards, AsyncCallback __Callback, object __UserData) 
		{
			// The argument order must match NonUse, including the three arrays and the trailing
			// onlyActiveCards flag.
			return this.BeginInvoke("NonUse", new object[] { apiKey, skip, take, personnelGroup, eventDateTime, personnelTypes, cardTypes, packedAddresses, onlyActiveCards}, this, __Callback, __UserData);
		}
		
		public virtual DNANonUse[] EndNonUse(IAsyncResult asyncResult) 
		{
			return base.EndInvoke<DNANonUse[]>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.NonUseCount 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="personnelGroup">value for property 'personnelGroup'(PersonnelGroupIDX (key) value
		/// of the entity to query.)</param>
		/// <param name="eventDateTime">value for property 'eventDateTime'(The CutoffDateTime (UTC) of the
		/// last_used event log query result.)</param>
		/// <param name="personnelTypes">value for property 'personnelTypes'()</param>
		/// <param name="cardTypes">value for property 'cardTypes'()</param>
		/// <param name="packedAddresses">value for property 'packedAddresses'(Array of reader addresses
		/// for target of our search.)</param>
		/// <param name="onlyActiveCards">value for property 'onlyActiveCards'(Filter out cards that have
		/// never been used.)</param>
		/// <returns>value for property ''()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.NonUseCount")]
		public virtual Int32 NonUseCount(string apiKey, int personnelGroup, DateTime eventDateTime, int[] personnelTypes, int[] cardTypes, long[] packedAddresses, bool onlyActiveCards) 
		{
			// This is the count form of NonUse. It drops skip and take but sends the same cutoff,
			// arrays and flag, so both calls should be given identical filter values for the count
			// to line up with the pages.
			return (int)this.Invoke(this, "NonUseCount", new object[] { apiKey, personnelGroup, eventDateTime, personnelTypes, cardTypes, packedAddresses, onlyActiveCards});
		}
		
		public virtual IAsyncResult BeginNonUseCount(string apiKey, int personnelGroup, DateTime eventDateTime, int[] personnelTypes, int[] cardTypes, long[] packedAddresses, bool onlyActiveCards, AsyncCallback __Callback, object __UserData) 
		{
			return this.BeginInvoke("NonUseCount", new object[] { apiKey, personnelGroup, eventDateTime, personnelTypes, cardTypes, packedAddresses, onlyActiveCards}, this, __Callback, __UserData);
		}
		
		public virtual Int32 EndNonUseCount(IAsyncResult asyncResult) 
		{
			return base.EndInvoke<int>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.PersonnelTraceHistory 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="skip">value for property 'skip'(Db rows to skip before taking 'take' amount.)</param>
		/// <param name="take">value for property 'take'(End row to fetch 'from' the beginning.)</param>
		/// <param name="userId">value for property 'userId'(UserID (corresponding to the 'Key' property)
		/// value of the entity to query.)</param>
		/// <param name="startDate">value for property 'startDate'(StartEventDateTime (UTC) of the EventLog query result.)</param>
		/// <param name="stopDate">value for property 'stopDate'(StopEventDateTime (UTC) of the EventLog query result.)</param>
		/// <param name="filterInAccessGrantedEvents">value for property
		/// 'filterInAccessGrantedEvents'(</param>
		/// <param name="filterInAccessDeniedEvents">value for property
		/// 'filterInAccessDeniedEvents'(</param>
		/// <returns>value for property 'DNATraceHistory[]'()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.PersonnelTraceHistory")]
		public virtual DNATraceHistory[] PersonnelTraceHistory(string apiKey, int skip, int take, int userId, DateTime startDate, DateTime stopDate, bool filterInAccessGrantedEvents, bool filterInAccessDeniedEvents) 
		{
			// userId is the personnel key. The date pair and both event filters are sent in the
			// same positions as in CredentialTraceHistory.
			return (DNATraceHistory[])this.Invoke(this, "PersonnelTraceHistory", new object[] { apiKey, skip, take, userId, startDate, stopDate, filterInAccessGrantedEvents, filterInAccessDeniedEvents});
		}
		
		public virtual IAsyncResult BeginPersonnelTraceHistory(string apiKey, int skip, int take, int userId, DateTime startDate, DateTime stopDate, bool filterInAccessGrantedEvents, bool filterInAccessDeniedEvents, AsyncCallback __Callback, object __UserData) 
		{
			return this.BeginInvoke("PersonnelTraceHistory", new object[] { apiKey, skip, take, userId, startDate, stopDate, filterInAccessGrantedEvents, filterInAccessDeniedEvents}, this, __Callback, __UserData);
		}
		
		public virtual DNATraceHistory[] EndPersonnelTraceHistory(IAsyncResult asyncResult) 
		{
			return base.EndInvoke<DNATraceHistory[]>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.PersonnelTraceHistoryCount 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="userId">value for property 'userId'(UserID (corresponding to the 'Key' property)
		/// value of the entity to query.)</param>
		/// <param name="startDate">value for property 'startDate'(StartEventDateTime (UTC) of the EventLog query result.)</param>
		/// <param name="stopDate">value for property 'stopDate'(StopEventDateTime (UTC) of the EventLog query result.)</param>
		/// <param name="filterInAccessGrantedEvents">value for property
		/// 'filterInAccessGrantedEvents'(</param>
		/// <param name="filterInAccessDeniedEvents">value for property
		/// 'filterInAccessDeniedEvents'(</param>
		/// <returns>value for property ''()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.PersonnelTraceHistoryCount")]
		public virtual Int32 PersonnelTraceHistoryCount(string apiKey, int userId, DateTime startDate, DateTime stopDate, bool filterInAccessGrantedEvents, bool filterInAccessDeniedEvents) 
		{
			// This is the count form of PersonnelTraceHistory, sent without skip or take.
			return (int)this.Invoke(this, "PersonnelTraceHistoryCount", new object[] { apiKey, userId, startDate, stopDate, filterInAccessGrantedEvents, filterInAccessDeniedEvents});
		}
		
		public virtual IAsyncResult BeginPersonnelTraceHistoryCount(string apiKey, int userId, DateTime startDate, DateTime stopDate, bool filterInAccessGrantedEvents, bool filterInAccessDeniedEvents, AsyncCallback __Callback, object __UserData) 
		{
			return this.BeginInvoke("PersonnelTraceHistoryCount", new object[] { apiKey, userId, startDate, stopDate, filterInAccessGrantedEvents, filterInAccessDeniedEvents}, this, __Callback, __UserData);
		}
		
		public virtual Int32 EndPersonnelTraceHistoryCount(IAsyncResult asyncResult) 
		{
			return base.EndInvoke<int>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.TraceHistoryByDoor 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="pageSize">value for property 'pageSize'(Number of rows on a page.)</param>
		/// <param name="pageIndex">value for property 'pageIndex'(Index number of the page to query.)</param>
		/// <param name="site">value for property 'site'(Site value of the entity to query.)</param>
		/// <param name="controller">value for property 'controller'(Controller value of the entity to
		/// query.)</param>
		/// <param name="door">value for property 'door'(Door value of the entity to query.)</param>
		/// <param name="startDate">value for property 'startDate'(StartEventDateTime (UTC) of the EventLog query result.)</param>
		/// <param name="stopDate">value for property 'stopDate'(StopEventDateTime (UTC) of the EventLog query result.)</param>
		/// <param name="accessOnly">value for property 'accessOnly'(</param>
		/// <param name="FilterInAccessGrantedEvents">value for property 'FilterInAccessGrantedEvents'(</param>
		/// <param name="FilterInAccessDeniedEvents">value for property 'FilterInAccessDeniedEvents'(</param>
		/// <returns>value for property 'DNATraceHistory[]'()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.TraceHistoryByDoor")]
		public virtual DNATraceHistory[] TraceHistoryByDoor(string apiKey, int pageSize, int pageIndex, int site, int controller, int door, DateTime startDate, DateTime stopDate, bool accessOnly, bool FilterInAccessGrantedEvents, bool FilterInAccessDeniedEvents) 
		{
			// This method pages by pageSize and pageIndex instead of skip and take, and there is
			// no matching count form in this class. The two numbers are sent positionally in that
			// order, so passing skip and take values into them asks for a different window.
			return (DNATraceHistory[])this.Invoke(this, "TraceHistoryByDoor", new object[] { apiKey, pageSize, pageIndex, site, controller, door, startDate, stopDate, accessOnly, FilterInAccessGrantedEvents, FilterInAccessDeniedEvents});
		}
		
		public virtual IAsyncResult BeginTraceHistoryByDoor(string apiKey, int pageSize, int pageIndex, int site, int controller, int door, DateTime startDate, DateTime stopDate, bool accessOnly, bool FilterInAccessGrantedEvents, bool FilterInAccessDeniedEvents, AsyncCallback __Callback, object __UserData) 
		{
			return this.BeginInvoke("TraceHistoryByDoor", new object[] { apiKey, pageSize, pageIndex, site, controller, door, startDate, stopDate, accessOnly, FilterInAccessGrantedEvents, FilterInAccessDeniedEvents}, this, __Callback, __UserData);
		}
		
		public virtual DNATraceHistory[] EndTraceHistoryByDoor(IAsyncResult asyncResult) 
		{
			return base.EndInvoke<DNATraceHistory[]>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.TraceHistoryByUserID 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="pageSize">value for property 'pageSize'(Number of rows on a page.)</param>
		/// <param name="pageIndex">value for property 'pageIndex'(Index number of the page to query.)</param>
		/// <param name="userID">value for property 'userID'(UserID (corresponding to the 'Key' property)
		/// value of the entity to query.)</param>
		/// <param name="startDate">value for property 'startDate'(StartEventDateTime (UTC) of the EventLog query result.)</param>
		/// <param name="stopDate">value for property 'stopDate'(StopEventDateTime (UTC) of the EventLog query result.)</param>
		/// <param name="FilterInAccessGrantedEvents">value for property 'FilterInAccessGrantedEvents'(</param>
		/// <param name="FilterInAccessDeniedEvents">value for property 'FilterInAccessDeniedEvents'(</param>
		/// <returns>value for property 'DNATraceHistory[]'()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.TraceHistoryByUserID")]
		public virtual DNATraceHistory[] TraceHistoryByUserID(string apiKey, int pageSize, int pageIndex, int userID, DateTime startDate, DateTime stopDate, bool FilterInAccessGrantedEvents, bool FilterInAccessDeniedEvents) 
		{
			// This method pages by pageSize and pageIndex, like TraceHistoryByDoor. userID is the
			// personnel key, and the other arguments follow the order used by
			// PersonnelTraceHistory.
			return (DNATraceHistory[])this.Invoke(this, "TraceHistoryByUserID", new object[] { apiKey, pageSize, pageIndex, userID, startDate, stopDate, FilterInAccessGrantedEvents, FilterInAccessDeniedEvents});
		}
		
		public virtual IAsyncResult BeginTraceHistoryByUserID(string apiKey, int pageSize, int pageIndex, int userID, DateTime startDate, DateTime stopDate, bool FilterInAccessGrantedEvents, bool FilterInAccessDeniedEvents, AsyncCallback __Callback, object __UserData) 
		{
			return this.BeginInvoke("TraceHistoryByUserID", new object[] { apiKey, pageSize, pageIndex, userID, startDate, stopDate, FilterInAccessGrantedEvents, FilterInAccessDeniedEvents}, this, __Callback, __UserData);
		}
		
		public virtual DNATraceHistory[] EndTraceHistoryByUserID(IAsyncResult asyncResult) 
		{
			return base.EndInvoke<DNATraceHistory[]>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.WhoDoesNotHaveAccessToDoor 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="skip">value for property 'skip'(Db rows to skip before taking 'take' amount.)</param>
		/// <param name="take">value for property 'take'(End row to fetch 'from' the beginning.)</param>
		/// <param name="site">value for property 'site'(Site value of the entity to query.)</param>
		/// <param name="controller">value for property 'controller'(Controller value of the entity to
		/// query.)</param>
		/// <param name="door">value for property 'door'(Door value of the entity to query.)</param>
		/// <returns>value for property 'WhoDoesNotHaveAccessToDoor[]'()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.WhoDoesNotHaveAccessToDoor")]
		public virtual WhoDoesNotHaveAccessToDoor[] WhoDoesNotHaveAccessToDoor(string apiKey, int skip, int take, int site, int controller, int door) 
		{
			// The return type and the remote method share the name WhoDoesNotHaveAccessToDoor. The
			// cast here names the type, while the string names the method.
			return (WhoDoesNotHaveAccessToDoor[])this.Invoke(this, "WhoDoesNotHaveAccessToDoor", new object[] { apiKey, skip, take, site, controller, door});
		}
		
		public virtual IAsyncResult BeginWhoDoesNotHaveAccessToDoor(string apiKey, int skip, int take, int site, int controller, int door, AsyncCallback __Callback, object __UserData) 
		{
			return this.BeginInvoke("WhoDoesNotHaveAccessToDoor", new object[] { apiKey, skip, take, site, controller, door}, this, __Callback, __UserData);
		}
		
		public virtual WhoDoesNotHaveAccessToDoor[] EndWhoDoesNotHaveAccessToDoor(IAsyncResult asyncResult) 
		{
			return base.EndInvoke<WhoDoesNotHaveAccessToDoor[]>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.WhoDoesNotHaveAccessToDoorCount 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="site">value for property 'site'(Site value of the entity to query.)</param>
		/// <param name="controller">value for property 'controller'(Controller value of the entity to
		/// query.)</param>
		/// <param name="door">value for property 'door'(Door value of the entity to query.)</param>
		/// <returns>value for property ''()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.WhoDoesNotHaveAccessToDoorCount")]
		public virtual Int32 WhoDoesNotHaveAccessToDoorCount(string apiKey, int site, int controller, int door) 
		{
			// This is the count form of WhoDoesNotHaveAccessToDoor, taking only the door address:
			// site, controller and door.
			return (int)this.Invoke(this, "WhoDoesNotHaveAccessToDoorCount", new object[] { apiKey, site, controller, door});
		}
		
		public virtual IAsyncResult BeginWhoDoesNotHaveAccessToDoorCount(string apiKey, int site, int controller, int door, AsyncCallback __Callback, object __UserData) 
		{
			return this.BeginInvoke("WhoDoesNotHaveAccessToDoorCount", new object[] { apiKey, site, controller, door}, this, __Callback, __UserData);
		}
		
		public virtual Int32 EndWhoDoesNotHaveAccessToDoorCount(IAsyncResult asyncResult) 
		{
			return base.EndInvoke<int>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.WhoHasAccessToDoor 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="skip">value for property 'skip'(Db rows to skip before taking 'take' amount.)</param>
		/// <param name="take">value for property 'take'(End row to fetch 'from' the beginning.)</param>
		/// <param name="site">value for property 'site'(Site value of the entity to query.)</param>
		/// <param name="controller">value for property 'controller'(Controller value of the entity to
		/// query.)</param>
		/// <param name="door">value for property 'door'(Door value of the entity to query.)</param>
		/// <returns>value for property 'WhoHasAccessToDoor[]'()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.WhoHasAccessToDoor")]
		public virtual WhoHasAccessToDoor[] WhoHasAccessToDoor(string apiKey, int skip, int take, int site, int controller, int door) 
		{
			// The return type and the remote method share the name WhoHasAccessToDoor. skip and
			// take page through the result, and the door is addressed by site, controller and door
			// in that order.
			return (WhoHasAccessToDoor[])this.Invoke(this, "WhoHasAccessToDoor", new object[] { apiKey, skip, take, site, controller, door});
		}
		
		public virtual IAsyncResult BeginWhoHasAccessToDoor(string apiKey, int skip, int take, int site, int controller, int door, AsyncCallback __Callback, object __UserData) 
		{
			return this.BeginInvoke("WhoHasAccessToDoor", new object[] { apiKey, skip, take, site, controller, door}, this, __Callback, __UserData);
		}
		
		public virtual WhoHasAccessToDoor[] EndWhoHasAccessToDoor(IAsyncResult asyncResult) 
		{
			return base.EndInvoke<WhoHasAccessToDoor[]>(asyncResult);
		}
		
		/// <summary>
		/// FlexV1_InfoReady.WhoHasAccessToDoorCount 
		/// </summary>
		/// <param name="apiKey">value for property 'apiKey'(API Key: API key for SDK web service access.)</param>
		/// <param name="site">value for property 'site'(Site value of the entity to query.)</param>
		/// <param name="controller">value for property 'controller'(Controller value of the entity to
		/// query.)</param>
		/// <param name="door">value for property 'door'(Door value of the entity to query.)</param>
		/// <returns>value for property ''()</returns>
		[XmlRpcMethod("FlexV1_InfoReady.WhoHasAccessToDoorCount")]
		public virtual Int32 WhoHasAccessToDoorCount(string apiKey, int site, int controller, int door) 
		{
			// This is the count form of WhoHasAccessToDoor, sent without skip or take.
			return (int)this.Invoke(this, "WhoHasAccessToDoorCount", new object[] { apiKey, site, controller, door});
		}
		
		public virtual IAsyncResult BeginWhoHasAccessToDoorCount(string apiKey, int site, int controller, int door, AsyncCallback __Callback, object __UserData) 
		{
			return this.BeginInvoke("WhoHasAccessToDoorCount", new object[] { apiKey, site, controller, door}, this, __Callback, __UserData);
		}
		
		public virtual Int32 EndWhoHasAccessToDoorCount(IAsyncResult asyncResult) 
		{
			return base.EndInvoke<int>(asyncResult);
		}
		
		#endregion Property/Method Definitions

		#region Constructors

		/// <summary>
		/// Default Constructor
		/// </summary>
		public FlexV1_InfoReady()
		{
		}		

		#endregion Constructors
	}
}
