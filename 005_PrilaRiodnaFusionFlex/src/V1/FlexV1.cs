/*
 * Wraps a remote XML-RPC service as a C# client class whose methods each send one named remote
 * call through the XML-RPC.NET client protocol inherited from FlexV1_Base. Every remote operation
 * appears three ways: a blocking method that packs its arguments into an object array in
 * declaration order, hands them to Invoke with its own method name and casts the reply to the
 * declared type; a Begin method that starts the same call and returns an IAsyncResult; and an End
 * method that takes that IAsyncResult back and yields the typed result. The apiKey string is
 * always the first value sent, and apart from two constants this class declares no fields, so
 * calls share no state defined here.
 */
namespace PrilaRio.dnaFusion.Flex.V1 {
    using System;
    using CookComputing.XmlRpc;
    using Common;
    
    #pragma warning disable 1591
    
        /// <summary>
        /// Client proxy for the FlexV1 remote methods; the Invoke, BeginInvoke and EndInvoke
        /// helpers it calls come from FlexV1_Base. Every member is virtual, so a subclass or test
        /// double can replace a single remote call without touching the others or the network.
        /// </summary>
        [System.Reflection.Obfuscation(Exclude=true)]
        public class FlexV1 : FlexV1_Base {
            
            /// <summary>
            /// Version string for this client surface. Because it is a const, its value is copied
            /// into any assembly that reads it when that assembly is compiled, so a caller built
            /// against an older value keeps the old text until it is rebuilt.
            /// </summary>
            [System.NonSerialized]
            public const string FlexVersion = "1.22";
            
            /// <summary>
            /// Library name held as a const; it spells the same text as the namespace declared
            /// above, so renaming the namespace without editing this string leaves the two
            /// different.
            /// </summary>
            [System.NonSerialized]
            public const string FlexLibrary = "PrilaRio.dnaFusion.Flex.V1";
            /// <summary>
            /// Returns the access level groups assigned to one credential. The XmlRpcMethod
            /// attribute fixes the wire name FlexV1.AccessLevelGroupsAssignedToCredential, while
            /// the string handed to Invoke is this C# method's own name, which the XML-RPC.NET
            /// client uses to find the method and read that attribute; renaming the method without
            /// changing the string breaks that lookup.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.AccessLevelGroupsAssignedToCredential")]
            public virtual DNAAccessLevelGroup[] AccessLevelGroupsAssignedToCredential(string apiKey, int credentialId) {
                // Invoke returns object, so the result is cast to the array type; a null reply
                // stays null after the cast, and casting a reference does not copy the array.
                return ((DNAAccessLevelGroup[])(this.Invoke(this, "AccessLevelGroupsAssignedToCredential", new object[] {
                            apiKey,
                            credentialId})));
            }
            /// <summary>
            /// Starts the same call without blocking. The name passed is the synchronous method's,
            /// not this Begin method's, so the wire name comes from the attribute above; __Callback
            /// runs when the call completes and __UserData is carried along as the AsyncState of
            /// the returned IAsyncResult.
            /// </summary>
            public virtual System.IAsyncResult BeginAccessLevelGroupsAssignedToCredential(string apiKey, int credentialId, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("AccessLevelGroupsAssignedToCredential", new object[] {
                            apiKey,
                            credentialId}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Finishes a call started by BeginAccessLevelGroupsAssignedToCredential; pass the
            /// exact IAsyncResult that method returned, and the generic argument names the type the
            /// reply is read as.
            /// </summary>
            public virtual DNAAccessLevelGroup[] EndAccessLevelGroupsAssignedToCredential(System.IAsyncResult asyncResult) {
                return this.EndInvoke<DNAAccessLevelGroup[]>(asyncResult);
            }
        
            /// <summary>
            /// Fetches the card access levels on one credential as DNACardAccessLevel objects,
            /// rather than the group records of the call above. XML-RPC params are positional: the
            /// server sees apiKey first and the credential ID second, and parameter names such as
            /// credentialID versus credentialId never travel on the wire.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.AccessLevelsAssignedToCredential")]
            public virtual DNACardAccessLevel[] AccessLevelsAssignedToCredential(string apiKey, int credentialID) {
                return ((DNACardAccessLevel[])(this.Invoke(this, "AccessLevelsAssignedToCredential", new object[] {
                            apiKey,
                            credentialID})));
            }
            /// <summary>
            /// Asynchronous form; the object array must list the same values in the same order as
            /// the blocking method, because both send the same positional params.
            /// </summary>
            public virtual System.IAsyncResult BeginAccessLevelsAssignedToCredential(string apiKey, int credentialID, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("AccessLevelsAssignedToCredential", new object[] {
                            apiKey,
                            credentialID}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Reads the DNACardAccessLevel array from a completed
            /// BeginAccessLevelsAssignedToCredential call.
            /// </summary>
            public virtual DNACardAccessLevel[] EndAccessLevelsAssignedToCredential(System.IAsyncResult asyncResult) {
                return this.EndInvoke<DNACardAccessLevel[]>(asyncResult);
            }
        
            /// <summary>
            /// Activates the credential found by card number and returns the server's bool. The
            /// card number travels as an XML-RPC string, so a number with leading zeros keeps them,
            /// while cardType goes as an i4, the XML-RPC signed 32-bit integer.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.ActivateCredentialByCardNumber")]
            public virtual bool ActivateCredentialByCardNumber(string apiKey, string cardNumber, int cardType) {
                // Unboxing the object from Invoke to bool throws NullReferenceException if it is
                // null, so a false result here can only come from a reply that carried false.
                return ((bool)(this.Invoke(this, "ActivateCredentialByCardNumber", new object[] {
                            apiKey,
                            cardNumber,
                            cardType})));
            }
            /// <summary>
            /// Non-blocking activation by card number; the values are boxed into the array when
            /// this runs, so changing the caller's variables afterwards does not alter what is
            /// sent.
            /// </summary>
            public virtual System.IAsyncResult BeginActivateCredentialByCardNumber(string apiKey, string cardNumber, int cardType, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("ActivateCredentialByCardNumber", new object[] {
                            apiKey,
                            cardNumber,
                            cardType}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Yields the bool carried by the reply to BeginActivateCredentialByCardNumber.
            /// </summary>
            public virtual bool EndActivateCredentialByCardNumber(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Activates a credential addressed by numeric ID instead of by card number.
            /// credentialId and cardType are both int, so swapping them in the array below would
            /// still compile and would send, for ID 1200 and type 3, a credential ID of 3 and a
            /// type of 1200.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.ActivateCredentialByID")]
            public virtual bool ActivateCredentialByID(string apiKey, int credentialId, int cardType) {
                return ((bool)(this.Invoke(this, "ActivateCredentialByID", new object[] {
                            apiKey,
                            credentialId,
                            cardType})));
            }
            /// <summary>
            /// Begin form of activation by ID; the array order mirrors the blocking method exactly.
            /// </summary>
            public virtual System.IAsyncResult BeginActivateCredentialByID(string apiKey, int credentialId, int cardType, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("ActivateCredentialByID", new object[] {
                            apiKey,
                            credentialId,
                            cardType}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Completes BeginActivateCredentialByID and unboxes its bool.
            /// </summary>
            public virtual bool EndActivateCredentialByID(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Same activation keyed by the legacy card number string; the three activation calls
            /// share one shape of apiKey, lookup key, cardType, and differ only in the remote name
            /// and the type of the key.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.ActivateCredentialByLegacyCardNumber")]
            public virtual bool ActivateCredentialByLegacyCardNumber(string apiKey, string legacyCardNumber, int cardType) {
                return ((bool)(this.Invoke(this, "ActivateCredentialByLegacyCardNumber", new object[] {
                            apiKey,
                            legacyCardNumber,
                            cardType})));
            }
            /// <summary>
            /// Starts legacy-number activation asynchronously with the same three positional
            /// values.
            /// </summary>
            public virtual System.IAsyncResult BeginActivateCredentialByLegacyCardNumber(string apiKey, string legacyCardNumber, int cardType, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("ActivateCredentialByLegacyCardNumber", new object[] {
                            apiKey,
                            legacyCardNumber,
                            cardType}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool from a finished BeginActivateCredentialByLegacyCardNumber call.
            /// </summary>
            public virtual bool EndActivateCredentialByLegacyCardNumber(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Sends one DNACompanyInfo and returns the int the server replies with. How that
            /// object becomes an XML-RPC struct depends on how DNACompanyInfo is defined; this
            /// method adds nothing to it and passes the int back unchanged.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.AddCompanyInfo")]
            public virtual int AddCompanyInfo(string apiKey, DNACompanyInfo companyInfo) {
                return ((int)(this.Invoke(this, "AddCompanyInfo", new object[] {
                            apiKey,
                            companyInfo})));
            }
            /// <summary>
            /// Asynchronous add; the DNACompanyInfo goes into the array by reference, not as a
            /// copy, so it should be left unchanged until the call completes.
            /// </summary>
            public virtual System.IAsyncResult BeginAddCompanyInfo(string apiKey, DNACompanyInfo companyInfo, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("AddCompanyInfo", new object[] {
                            apiKey,
                            companyInfo}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the int reply of BeginAddCompanyInfo; unboxing succeeds only when the reply
            /// was read as an Int32.
            /// </summary>
            public virtual int EndAddCompanyInfo(System.IAsyncResult asyncResult) {
                return this.EndInvoke<int>(asyncResult);
            }
        
            /// <summary>
            /// Creates a credential from a DNACredential and returns an int. addDefaultAccessLevels
            /// follows the credential as an XML-RPC boolean, which the protocol encodes as 1 or 0.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.AddCredential")]
            public virtual int AddCredential(string apiKey, DNACredential dnaCredential, bool addDefaultAccessLevels) {
                return ((int)(this.Invoke(this, "AddCredential", new object[] {
                            apiKey,
                            dnaCredential,
                            addDefaultAccessLevels})));
            }
            /// <summary>
            /// Starts AddCredential asynchronously; the boolean stays in third position as in the
            /// blocking form.
            /// </summary>
            public virtual System.IAsyncResult BeginAddCredential(string apiKey, DNACredential dnaCredential, bool addDefaultAccessLevels, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("AddCredential", new object[] {
                            apiKey,
                            dnaCredential,
                            addDefaultAccessLevels}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Completes BeginAddCredential and unboxes its int result.
            /// </summary>
            public virtual int EndAddCredential(System.IAsyncResult asyncResult) {
                return this.EndInvoke<int>(asyncResult);
            }
        
            /// <summary>
            /// Creates a personnel record from one DNAPerson and returns an int; only the key and
            /// that object are sent, so everything about the new person travels inside the one
            /// struct.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.AddPersonnelRecord")]
            public virtual int AddPersonnelRecord(string apiKey, DNAPerson dnaPerson) {
                return ((int)(this.Invoke(this, "AddPersonnelRecord", new object[] {
                            apiKey,
                            dnaPerson})));
            }
            /// <summary>
            /// Asynchronous form of AddPersonnelRecord with the same two params.
            /// </summary>
            public virtual System.IAsyncResult BeginAddPersonnelRecord(string apiKey, DNAPerson dnaPerson, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("AddPersonnelRecord", new object[] {
                            apiKey,
                            dnaPerson}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Unboxes the int from a finished BeginAddPersonnelRecord call.
            /// </summary>
            public virtual int EndAddPersonnelRecord(System.IAsyncResult asyncResult) {
                return this.EndInvoke<int>(asyncResult);
            }
        
            /// <summary>
            /// Adds one person to one personnel group and returns a bool. Four values go out, and
            /// the person ID, group ID and flag must keep this order because the server reads
            /// params by position only.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.AddPersonnelToPersonnelGroup")]
            public virtual bool AddPersonnelToPersonnelGroup(string apiKey, int personnelID, int groupID, bool addDefaultAccessLevels) {
                return ((bool)(this.Invoke(this, "AddPersonnelToPersonnelGroup", new object[] {
                            apiKey,
                            personnelID,
                            groupID,
                            addDefaultAccessLevels})));
            }
            /// <summary>
            /// Begin form; __Callback and __UserData are passed beside the array rather than inside
            /// it, so neither ever reaches the server.
            /// </summary>
            public virtual System.IAsyncResult BeginAddPersonnelToPersonnelGroup(string apiKey, int personnelID, int groupID, bool addDefaultAccessLevels, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("AddPersonnelToPersonnelGroup", new object[] {
                            apiKey,
                            personnelID,
                            groupID,
                            addDefaultAccessLevels}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool from BeginAddPersonnelToPersonnelGroup.
            /// </summary>
            public virtual bool EndAddPersonnelToPersonnelGroup(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Applies one access level group to one credential. The group ID is sent before the
            /// credential ID here, the reverse of ApplyAccessLevelGroupsToCredential below, which
            /// sends the credential ID first.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.ApplyAccessLevelGroup")]
            public virtual bool ApplyAccessLevelGroup(string apiKey, int accessLevelGroupID, int credentialID) {
                return ((bool)(this.Invoke(this, "ApplyAccessLevelGroup", new object[] {
                            apiKey,
                            accessLevelGroupID,
                            credentialID})));
            }
            /// <summary>
            /// Non-blocking ApplyAccessLevelGroup, keeping the group-then-credential order.
            /// </summary>
            public virtual System.IAsyncResult BeginApplyAccessLevelGroup(string apiKey, int accessLevelGroupID, int credentialID, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("ApplyAccessLevelGroup", new object[] {
                            apiKey,
                            accessLevelGroupID,
                            credentialID}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Yields the bool of a completed BeginApplyAccessLevelGroup.
            /// </summary>
            public virtual bool EndApplyAccessLevelGroup(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Applies several access level groups to one credential in a single call. The int
            /// array is sent as an XML-RPC array of integers; an empty array still makes the call,
            /// leaving the outcome to the server.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.ApplyAccessLevelGroupsToCredential")]
            public virtual bool ApplyAccessLevelGroupsToCredential(string apiKey, int credentialId, int[] accessLevelGroups) {
                return ((bool)(this.Invoke(this, "ApplyAccessLevelGroupsToCredential", new object[] {
                            apiKey,
                            credentialId,
                            accessLevelGroups})));
            }
            /// <summary>
            /// Asynchronous form; the int array is placed in the object array by reference.
            /// </summary>
            public virtual System.IAsyncResult BeginApplyAccessLevelGroupsToCredential(string apiKey, int credentialId, int[] accessLevelGroups, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("ApplyAccessLevelGroupsToCredential", new object[] {
                            apiKey,
                            credentialId,
                            accessLevelGroups}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool for BeginApplyAccessLevelGroupsToCredential.
            /// </summary>
            public virtual bool EndApplyAccessLevelGroupsToCredential(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Applies an access level group to a personnel group, sending the access level group
            /// ID and then the personnel group ID.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.ApplyAccessLevelGroupToPersonnelGroup")]
            public virtual bool ApplyAccessLevelGroupToPersonnelGroup(string apiKey, int accessLevelGroupID, int personnelGroupID) {
                return ((bool)(this.Invoke(this, "ApplyAccessLevelGroupToPersonnelGroup", new object[] {
                            apiKey,
                            accessLevelGroupID,
                            personnelGroupID})));
            }
            /// <summary>
            /// Starts ApplyAccessLevelGroupToPersonnelGroup; its result comes from the matching End
            /// method.
            /// </summary>
            public virtual System.IAsyncResult BeginApplyAccessLevelGroupToPersonnelGroup(string apiKey, int accessLevelGroupID, int personnelGroupID, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("ApplyAccessLevelGroupToPersonnelGroup", new object[] {
                            apiKey,
                            accessLevelGroupID,
                            personnelGroupID}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Completes that call and returns its bool.
            /// </summary>
            public virtual bool EndApplyAccessLevelGroupToPersonnelGroup(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Applies an access level group to a user ID. Only the remote name differs from the
            /// personnel group variant, so a group ID passed here would be sent as a user ID with
            /// no check on this side.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.ApplyAccessLevelGroupToUserID")]
            public virtual bool ApplyAccessLevelGroupToUserID(string apiKey, int accessLevelGroupID, int userID) {
                return ((bool)(this.Invoke(this, "ApplyAccessLevelGroupToUserID", new object[] {
                            apiKey,
                            accessLevelGroupID,
                            userID})));
            }
            /// <summary>
            /// Begin form of ApplyAccessLevelGroupToUserID.
            /// </summary>
            public virtual System.IAsyncResult BeginApplyAccessLevelGroupToUserID(string apiKey, int accessLevelGroupID, int userID, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("ApplyAccessLevelGroupToUserID", new object[] {
                            apiKey,
                            accessLevelGroupID,
                            userID}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool from the finished call.
            /// </summary>
            public virtual bool EndApplyAccessLevelGroupToUserID(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Applies a list of DNAAccessLevel objects to one credential; each element becomes one
            /// entry of an XML-RPC array, in the order of the C# array.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.ApplyAccessLevelsToCredential")]
            public virtual bool ApplyAccessLevelsToCredential(string apiKey, int credentialID, DNAAccessLevel[] accessLevels) {
                return ((bool)(this.Invoke(this, "ApplyAccessLevelsToCredential", new object[] {
                            apiKey,
                            credentialID,
                            accessLevels})));
            }
            /// <summary>
            /// Asynchronous form with the same credentialID then accessLevels order.
            /// </summary>
            public virtual System.IAsyncResult BeginApplyAccessLevelsToCredential(string apiKey, int credentialID, DNAAccessLevel[] accessLevels, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("ApplyAccessLevelsToCredential", new object[] {
                            apiKey,
                            credentialID,
                            accessLevels}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Unboxes the bool from BeginApplyAccessLevelsToCredential.
            /// </summary>
            public virtual bool EndApplyAccessLevelsToCredential(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Applies the same kind of DNAAccessLevel list to a person by user ID instead of to a
            /// credential.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.ApplyAccessLevelsToPersonnel")]
            public virtual bool ApplyAccessLevelsToPersonnel(string apiKey, int userID, DNAAccessLevel[] accessLevels) {
                return ((bool)(this.Invoke(this, "ApplyAccessLevelsToPersonnel", new object[] {
                            apiKey,
                            userID,
                            accessLevels})));
            }
            /// <summary>
            /// Starts ApplyAccessLevelsToPersonnel without blocking.
            /// </summary>
            public virtual System.IAsyncResult BeginApplyAccessLevelsToPersonnel(string apiKey, int userID, DNAAccessLevel[] accessLevels, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("ApplyAccessLevelsToPersonnel", new object[] {
                            apiKey,
                            userID,
                            accessLevels}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Completes it and returns the bool.
            /// </summary>
            public virtual bool EndApplyAccessLevelsToPersonnel(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Applies the DNAAccessLevel list to a personnel group. Across these three apply calls
            /// the int is sent in the same slot, so only the remote method name tells the server
            /// whether it is a credential, user or group ID.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.ApplyAccessLevelsToPersonnelGroup")]
            public virtual bool ApplyAccessLevelsToPersonnelGroup(string apiKey, int groupID, DNAAccessLevel[] accessLevels) {
                return ((bool)(this.Invoke(this, "ApplyAccessLevelsToPersonnelGroup", new object[] {
                            apiKey,
                            groupID,
                            accessLevels})));
            }
            /// <summary>
            /// Begin form of ApplyAccessLevelsToPersonnelGroup.
            /// </summary>
            public virtual System.IAsyncResult BeginApplyAccessLevelsToPersonnelGroup(string apiKey, int groupID, DNAAccessLevel[] accessLevels, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("ApplyAccessLevelsToPersonnelGroup", new object[] {
                            apiKey,
                            groupID,
                            accessLevels}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the server's bool for it.
            /// </summary>
            public virtual bool EndApplyAccessLevelsToPersonnelGroup(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Applies DNACardAccessLevel entries while sending no separate credential ID, unlike
            /// the calls above; the request holds only the key and the array.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.ApplyCardAccessLevelsToCredential")]
            public virtual bool ApplyCardAccessLevelsToCredential(string apiKey, DNACardAccessLevel[] accessLevels) {
                return ((bool)(this.Invoke(this, "ApplyCardAccessLevelsToCredential", new object[] {
                            apiKey,
                            accessLevels})));
            }
            /// <summary>
            /// Asynchronous form sending just the key and the array.
            /// </summary>
            public virtual System.IAsyncResult BeginApplyCardAccessLevelsToCredential(string apiKey, DNACardAccessLevel[] accessLevels, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("ApplyCardAccessLevelsToCredential", new object[] {
                            apiKey,
                            accessLevels}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool for BeginApplyCardAccessLevelsToCredential.
            /// </summary>
            public virtual bool EndApplyCardAccessLevelsToCredential(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Applies DNACardAccessLevel entries to a person; unlike the credential variant it
            /// does send a user ID ahead of the array.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.ApplyCardAccessLevelsToPersonnel")]
            public virtual bool ApplyCardAccessLevelsToPersonnel(string apiKey, int userID, DNACardAccessLevel[] accessLevels) {
                return ((bool)(this.Invoke(this, "ApplyCardAccessLevelsToPersonnel", new object[] {
                            apiKey,
                            userID,
                            accessLevels})));
            }
            /// <summary>
            /// Begin form of ApplyCardAccessLevelsToPersonnel.
            /// </summary>
            public virtual System.IAsyncResult BeginApplyCardAccessLevelsToPersonnel(string apiKey, int userID, DNACardAccessLevel[] accessLevels, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("ApplyCardAccessLevelsToPersonnel", new object[] {
                            apiKey,
                            userID,
                            accessLevels}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Completes it and unboxes the bool.
            /// </summary>
            public virtual bool EndApplyCardAccessLevelsToPersonnel(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Applies access to a set of DNADoor objects under one time schedule for a credential.
            /// Four params go out, key, credential ID, schedule ID, doors, and the two ints sit
            /// side by side, so credential 15 on schedule 2 written as 2, 15 would still compile
            /// and send the wrong pair.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.ApplyPrecisionAccessLevelsToCredential")]
            public virtual bool ApplyPrecisionAccessLevelsToCredential(string apiKey, int credentialID, int timeScheduleID, DNADoor[] doors) {
                return ((bool)(this.Invoke(this, "ApplyPrecisionAccessLevelsToCredential", new object[] {
                            apiKey,
                            credentialID,
                            timeScheduleID,
                            doors})));
            }
            /// <summary>
            /// Starts ApplyPrecisionAccessLevelsToCredential asynchronously with the same four
            /// values.
            /// </summary>
            public virtual System.IAsyncResult BeginApplyPrecisionAccessLevelsToCredential(string apiKey, int credentialID, int timeScheduleID, DNADoor[] doors, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("ApplyPrecisionAccessLevelsToCredential", new object[] {
                            apiKey,
                            credentialID,
                            timeScheduleID,
                            doors}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns its bool result.
            /// </summary>
            public virtual bool EndApplyPrecisionAccessLevelsToCredential(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Person-level version of the door and schedule call, differing only in sending a user
            /// ID in second position.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.ApplyPrecisionAccessLevelsToPersonnel")]
            public virtual bool ApplyPrecisionAccessLevelsToPersonnel(string apiKey, int userID, int timeScheduleID, DNADoor[] doors) {
                return ((bool)(this.Invoke(this, "ApplyPrecisionAccessLevelsToPersonnel", new object[] {
                            apiKey,
                            userID,
                            timeScheduleID,
                            doors})));
            }
            /// <summary>
            /// Begin form of ApplyPrecisionAccessLevelsToPersonnel.
            /// </summary>
            public virtual System.IAsyncResult BeginApplyPrecisionAccessLevelsToPersonnel(string apiKey, int userID, int timeScheduleID, DNADoor[] doors, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("ApplyPrecisionAccessLevelsToPersonnel", new object[] {
                            apiKey,
                            userID,
                            timeScheduleID,
                            doors}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Completes it and returns the bool.
            /// </summary>
            public virtual bool EndApplyPrecisionAccessLevelsToPersonnel(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Returns the server's int count for a card number string, where DoesCardNumberExist
            /// returns only a bool; the value comes straight from the reply with no range check
            /// here.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.CardNumberCount")]
            public virtual int CardNumberCount(string apiKey, string cardNumber) {
                return ((int)(this.Invoke(this, "CardNumberCount", new object[] {
                            apiKey,
                            cardNumber})));
            }
            /// <summary>
            /// Asynchronous form of CardNumberCount.
            /// </summary>
            public virtual System.IAsyncResult BeginCardNumberCount(string apiKey, string cardNumber, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("CardNumberCount", new object[] {
                            apiKey,
                            cardNumber}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Unboxes the count from the finished call.
            /// </summary>
            public virtual int EndCardNumberCount(System.IAsyncResult asyncResult) {
                return this.EndInvoke<int>(asyncResult);
            }
        
            /// <summary>
            /// Returns name and value pairs for the client, with the API key as the only argument.
            /// No lookup, sorting or de-duplication is done here; the array is handed back as read
            /// from the reply.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.ClientSettings")]
            public virtual NameValue[] ClientSettings(string apiKey) {
                return ((NameValue[])(this.Invoke(this, "ClientSettings", new object[] {
                            apiKey})));
            }
            /// <summary>
            /// Starts ClientSettings; the params array holds only the key.
            /// </summary>
            public virtual System.IAsyncResult BeginClientSettings(string apiKey, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("ClientSettings", new object[] {
                            apiKey}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the NameValue array from the finished call.
            /// </summary>
            public virtual NameValue[] EndClientSettings(System.IAsyncResult asyncResult) {
                return this.EndInvoke<NameValue[]>(asyncResult);
            }
        
            /// <summary>
            /// Copies access levels between two credentials, sending sourceId before targetId. Both
            /// are plain ints, so reversing them compiles and swaps the roles the server gives
            /// them.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.CopyAccessLevelsToCredential")]
            public virtual bool CopyAccessLevelsToCredential(string apiKey, int sourceId, int targetId) {
                return ((bool)(this.Invoke(this, "CopyAccessLevelsToCredential", new object[] {
                            apiKey,
                            sourceId,
                            targetId})));
            }
            /// <summary>
            /// Begin form of CopyAccessLevelsToCredential with source then target.
            /// </summary>
            public virtual System.IAsyncResult BeginCopyAccessLevelsToCredential(string apiKey, int sourceId, int targetId, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("CopyAccessLevelsToCredential", new object[] {
                            apiKey,
                            sourceId,
                            targetId}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool for the copy.
            /// </summary>
            public virtual bool EndCopyAccessLevelsToCredential(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Looks up a single DNACredential by card number; the cast leaves a null reply as
            /// null, so callers should check before using the result.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.CredentialByCardNumber")]
            public virtual DNACredential CredentialByCardNumber(string apiKey, string cardNumber) {
                return ((DNACredential)(this.Invoke(this, "CredentialByCardNumber", new object[] {
                            apiKey,
                            cardNumber})));
            }
            /// <summary>
            /// Asynchronous lookup by card number.
            /// </summary>
            public virtual System.IAsyncResult BeginCredentialByCardNumber(string apiKey, string cardNumber, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("CredentialByCardNumber", new object[] {
                            apiKey,
                            cardNumber}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the DNACredential from the completed lookup.
            /// </summary>
            public virtual DNACredential EndCredentialByCardNumber(System.IAsyncResult asyncResult) {
                return this.EndInvoke<DNACredential>(asyncResult);
            }
        
            /// <summary>
            /// Fetches one DNACredential by its numeric ID.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.CredentialByID")]
            public virtual DNACredential CredentialByID(string apiKey, int credentialID) {
                return ((DNACredential)(this.Invoke(this, "CredentialByID", new object[] {
                            apiKey,
                            credentialID})));
            }
            /// <summary>
            /// Begin form of CredentialByID.
            /// </summary>
            public virtual System.IAsyncResult BeginCredentialByID(string apiKey, int credentialID, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("CredentialByID", new object[] {
                            apiKey,
                            credentialID}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the credential from BeginCredentialByID.
            /// </summary>
            public virtual DNACredential EndCredentialByID(System.IAsyncResult asyncResult) {
                return this.EndInvoke<DNACredential>(asyncResult);
            }
        
            /// <summary>
            /// Fetches one DNACredential by legacy card number; the plural
            /// CredentialsByLegacyCardNumber returns an array for the same kind of key.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.CredentialByLegacyCardNumber")]
            public virtual DNACredential CredentialByLegacyCardNumber(string apiKey, string legacyCardNumber) {
                return ((DNACredential)(this.Invoke(this, "CredentialByLegacyCardNumber", new object[] {
                            apiKey,
                            legacyCardNumber})));
            }
            /// <summary>
            /// Asynchronous lookup by legacy card number.
            /// </summary>
            public virtual System.IAsyncResult BeginCredentialByLegacyCardNumber(string apiKey, string legacyCardNumber, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("CredentialByLegacyCardNumber", new object[] {
                            apiKey,
                            legacyCardNumber}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the DNACredential from that call.
            /// </summary>
            public virtual DNACredential EndCredentialByLegacyCardNumber(System.IAsyncResult asyncResult) {
                return this.EndInvoke<DNACredential>(asyncResult);
            }
        
            /// <summary>
            /// Returns a DNACredential array for a card number, where CredentialByCardNumber
            /// returns one object; choosing between them decides whether a caller can see more than
            /// one match.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.CredentialsByCardNumber")]
            public virtual DNACredential[] CredentialsByCardNumber(string apiKey, string cardNumber) {
                return ((DNACredential[])(this.Invoke(this, "CredentialsByCardNumber", new object[] {
                            apiKey,
                            cardNumber})));
            }
            /// <summary>
            /// Begin form of CredentialsByCardNumber.
            /// </summary>
            public virtual System.IAsyncResult BeginCredentialsByCardNumber(string apiKey, string cardNumber, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("CredentialsByCardNumber", new object[] {
                            apiKey,
                            cardNumber}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the credential array from the finished call.
            /// </summary>
            public virtual DNACredential[] EndCredentialsByCardNumber(System.IAsyncResult asyncResult) {
                return this.EndInvoke<DNACredential[]>(asyncResult);
            }
        
            /// <summary>
            /// Returns credentials filtered by a last-modified DateTime. The value is sent as an
            /// XML-RPC dateTime.iso8601, a type with no time-zone field, so the DateTime Kind is
            /// not carried and both ends must agree on which clock the value means.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.CredentialsByLastModified")]
            public virtual DNACredential[] CredentialsByLastModified(string apiKey, System.DateTime lastModified) {
                return ((DNACredential[])(this.Invoke(this, "CredentialsByLastModified", new object[] {
                            apiKey,
                            lastModified})));
            }
            /// <summary>
            /// Asynchronous form; the DateTime is boxed into the array, so later changes to the
            /// caller's variable do not affect the request.
            /// </summary>
            public virtual System.IAsyncResult BeginCredentialsByLastModified(string apiKey, System.DateTime lastModified, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("CredentialsByLastModified", new object[] {
                            apiKey,
                            lastModified}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the credential array for BeginCredentialsByLastModified.
            /// </summary>
            public virtual DNACredential[] EndCredentialsByLastModified(System.IAsyncResult asyncResult) {
                return this.EndInvoke<DNACredential[]>(asyncResult);
            }
        
            /// <summary>
            /// Array form of the legacy card number lookup.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.CredentialsByLegacyCardNumber")]
            public virtual DNACredential[] CredentialsByLegacyCardNumber(string apiKey, string legacyCardNumber) {
                return ((DNACredential[])(this.Invoke(this, "CredentialsByLegacyCardNumber", new object[] {
                            apiKey,
                            legacyCardNumber})));
            }
            /// <summary>
            /// Begin form of CredentialsByLegacyCardNumber.
            /// </summary>
            public virtual System.IAsyncResult BeginCredentialsByLegacyCardNumber(string apiKey, string legacyCardNumber, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("CredentialsByLegacyCardNumber", new object[] {
                            apiKey,
                            legacyCardNumber}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the array from that call.
            /// </summary>
            public virtual DNACredential[] EndCredentialsByLegacyCardNumber(System.IAsyncResult asyncResult) {
                return this.EndInvoke<DNACredential[]>(asyncResult);
            }
        
            /// <summary>
            /// Returns every credential the server links to one user ID, as a DNACredential array.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.CredentialsByUserID")]
            public virtual DNACredential[] CredentialsByUserID(string apiKey, int userID) {
                return ((DNACredential[])(this.Invoke(this, "CredentialsByUserID", new object[] {
                            apiKey,
                            userID})));
            }
            /// <summary>
            /// Asynchronous form of CredentialsByUserID.
            /// </summary>
            public virtual System.IAsyncResult BeginCredentialsByUserID(string apiKey, int userID, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("CredentialsByUserID", new object[] {
                            apiKey,
                            userID}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the credential array from the finished call.
            /// </summary>
            public virtual DNACredential[] EndCredentialsByUserID(System.IAsyncResult asyncResult) {
                return this.EndInvoke<DNACredential[]>(asyncResult);
            }
        
            /// <summary>
            /// Returns an int count for a user ID, so a caller can get the number without
            /// transferring the DNACredential array that CredentialsByUserID returns.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.CredentialsByUserIdCount")]
            public virtual int CredentialsByUserIdCount(string apiKey, int userId) {
                return ((int)(this.Invoke(this, "CredentialsByUserIdCount", new object[] {
                            apiKey,
                            userId})));
            }
            /// <summary>
            /// Begin form of CredentialsByUserIdCount.
            /// </summary>
            public virtual System.IAsyncResult BeginCredentialsByUserIdCount(string apiKey, int userId, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("CredentialsByUserIdCount", new object[] {
                            apiKey,
                            userId}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Unboxes the count.
            /// </summary>
            public virtual int EndCredentialsByUserIdCount(System.IAsyncResult asyncResult) {
                return this.EndInvoke<int>(asyncResult);
            }
        
            /// <summary>
            /// Deactivates a credential found by card number; disabledReason goes as a bare int,
            /// and this class does not check it against any list.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.DeactivateCredentialByCardNumber")]
            public virtual bool DeactivateCredentialByCardNumber(string apiKey, string cardNumber, int disabledReason) {
                return ((bool)(this.Invoke(this, "DeactivateCredentialByCardNumber", new object[] {
                            apiKey,
                            cardNumber,
                            disabledReason})));
            }
            /// <summary>
            /// Starts DeactivateCredentialByCardNumber without blocking.
            /// </summary>
            public virtual System.IAsyncResult BeginDeactivateCredentialByCardNumber(string apiKey, string cardNumber, int disabledReason, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("DeactivateCredentialByCardNumber", new object[] {
                            apiKey,
                            cardNumber,
                            disabledReason}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool from that call.
            /// </summary>
            public virtual bool EndDeactivateCredentialByCardNumber(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Deactivates by credential ID; both ints are adjacent, so the ID must stay before the
            /// reason code.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.DeactivateCredentialByID")]
            public virtual bool DeactivateCredentialByID(string apiKey, int credentialId, int disabledReason) {
                return ((bool)(this.Invoke(this, "DeactivateCredentialByID", new object[] {
                            apiKey,
                            credentialId,
                            disabledReason})));
            }
            /// <summary>
            /// Begin form of DeactivateCredentialByID.
            /// </summary>
            public virtual System.IAsyncResult BeginDeactivateCredentialByID(string apiKey, int credentialId, int disabledReason, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("DeactivateCredentialByID", new object[] {
                            apiKey,
                            credentialId,
                            disabledReason}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns its bool.
            /// </summary>
            public virtual bool EndDeactivateCredentialByID(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Deactivates by legacy card number, matching the other two deactivation calls in
            /// shape.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.DeactivateCredentialByLegacyCardNumber")]
            public virtual bool DeactivateCredentialByLegacyCardNumber(string apiKey, string legacyCardNumber, int disabledReason) {
                return ((bool)(this.Invoke(this, "DeactivateCredentialByLegacyCardNumber", new object[] {
                            apiKey,
                            legacyCardNumber,
                            disabledReason})));
            }
            /// <summary>
            /// Asynchronous form of DeactivateCredentialByLegacyCardNumber.
            /// </summary>
            public virtual System.IAsyncResult BeginDeactivateCredentialByLegacyCardNumber(string apiKey, string legacyCardNumber, int disabledReason, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("DeactivateCredentialByLegacyCardNumber", new object[] {
                            apiKey,
                            legacyCardNumber,
                            disabledReason}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool from it.
            /// </summary>
            public virtual bool EndDeactivateCredentialByLegacyCardNumber(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Deletes a company record by int ID and returns the server's bool.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.DeleteCompanyInfo")]
            public virtual bool DeleteCompanyInfo(string apiKey, int companyID) {
                return ((bool)(this.Invoke(this, "DeleteCompanyInfo", new object[] {
                            apiKey,
                            companyID})));
            }
            /// <summary>
            /// Begin form of DeleteCompanyInfo.
            /// </summary>
            public virtual System.IAsyncResult BeginDeleteCompanyInfo(string apiKey, int companyID, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("DeleteCompanyInfo", new object[] {
                            apiKey,
                            companyID}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool from the delete.
            /// </summary>
            public virtual bool EndDeleteCompanyInfo(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Deletes one credential by its ID.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.DeleteCredential")]
            public virtual bool DeleteCredential(string apiKey, int credentialID) {
                return ((bool)(this.Invoke(this, "DeleteCredential", new object[] {
                            apiKey,
                            credentialID})));
            }
            /// <summary>
            /// Asynchronous form of DeleteCredential.
            /// </summary>
            public virtual System.IAsyncResult BeginDeleteCredential(string apiKey, int credentialID, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("DeleteCredential", new object[] {
                            apiKey,
                            credentialID}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool for the delete.
            /// </summary>
            public virtual bool EndDeleteCredential(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Returns DNADeletedCredential records for a cut-off date; the same dateTime.iso8601
            /// rule applies, so the date carries no time zone on the wire.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.DeletedCredentials")]
            public virtual DNADeletedCredential[] DeletedCredentials(string apiKey, System.DateTime deletedAfterDate) {
                return ((DNADeletedCredential[])(this.Invoke(this, "DeletedCredentials", new object[] {
                            apiKey,
                            deletedAfterDate})));
            }
            /// <summary>
            /// Begin form of DeletedCredentials.
            /// </summary>
            public virtual System.IAsyncResult BeginDeletedCredentials(string apiKey, System.DateTime deletedAfterDate, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("DeletedCredentials", new object[] {
                            apiKey,
                            deletedAfterDate}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the deleted-credential array.
            /// </summary>
            public virtual DNADeletedCredential[] EndDeletedCredentials(System.IAsyncResult asyncResult) {
                return this.EndInvoke<DNADeletedCredential[]>(asyncResult);
            }
        
            /// <summary>
            /// Returns DNADeletedPerson records for a cut-off date, the personnel counterpart of
            /// DeletedCredentials.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.DeletedPersonnel")]
            public virtual DNADeletedPerson[] DeletedPersonnel(string apiKey, System.DateTime deletedAfterDate) {
                return ((DNADeletedPerson[])(this.Invoke(this, "DeletedPersonnel", new object[] {
                            apiKey,
                            deletedAfterDate})));
            }
            /// <summary>
            /// Asynchronous form of DeletedPersonnel.
            /// </summary>
            public virtual System.IAsyncResult BeginDeletedPersonnel(string apiKey, System.DateTime deletedAfterDate, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("DeletedPersonnel", new object[] {
                            apiKey,
                            deletedAfterDate}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the deleted-person array.
            /// </summary>
            public virtual DNADeletedPerson[] EndDeletedPersonnel(System.IAsyncResult asyncResult) {
                return this.EndInvoke<DNADeletedPerson[]>(asyncResult);
            }
        
            /// <summary>
            /// Deletes a personnel record by user ID.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.DeletePersonnelRecord")]
            public virtual bool DeletePersonnelRecord(string apiKey, int userID) {
                return ((bool)(this.Invoke(this, "DeletePersonnelRecord", new object[] {
                            apiKey,
                            userID})));
            }
            /// <summary>
            /// Begin form of DeletePersonnelRecord.
            /// </summary>
            public virtual System.IAsyncResult BeginDeletePersonnelRecord(string apiKey, int userID, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("DeletePersonnelRecord", new object[] {
                            apiKey,
                            userID}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool for the delete.
            /// </summary>
            public virtual bool EndDeletePersonnelRecord(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Returns true or false for whether a card number exists, sending only the key and the
            /// number.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.DoesCardNumberExist")]
            public virtual bool DoesCardNumberExist(string apiKey, string cardNumber) {
                return ((bool)(this.Invoke(this, "DoesCardNumberExist", new object[] {
                            apiKey,
                            cardNumber})));
            }
            /// <summary>
            /// Asynchronous form of DoesCardNumberExist.
            /// </summary>
            public virtual System.IAsyncResult BeginDoesCardNumberExist(string apiKey, string cardNumber, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("DoesCardNumberExist", new object[] {
                            apiKey,
                            cardNumber}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the existence flag.
            /// </summary>
            public virtual bool EndDoesCardNumberExist(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Same existence check with a credential ID sent third as ignoreCredential; the extra
            /// int is always sent, with no special value handled on this side.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.DoesCardNumberExistButIgnore")]
            public virtual bool DoesCardNumberExistButIgnore(string apiKey, string cardNumber, int ignoreCredential) {
                return ((bool)(this.Invoke(this, "DoesCardNumberExistButIgnore", new object[] {
                            apiKey,
                            cardNumber,
                            ignoreCredential})));
            }
            /// <summary>
            /// Begin form of DoesCardNumberExistButIgnore.
            /// </summary>
            public virtual System.IAsyncResult BeginDoesCardNumberExistButIgnore(string apiKey, string cardNumber, int ignoreCredential, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("DoesCardNumberExistButIgnore", new object[] {
                            apiKey,
                            cardNumber,
                            ignoreCredential}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool from that call.
            /// </summary>
            public virtual bool EndDoesCardNumberExistButIgnore(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Checks whether a PIN string exists; as an XML-RPC string, a PIN with leading zeros
            /// keeps them.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.DoesPINCodeExist")]
            public virtual bool DoesPINCodeExist(string apiKey, string PINCode) {
                return ((bool)(this.Invoke(this, "DoesPINCodeExist", new object[] {
                            apiKey,
                            PINCode})));
            }
            /// <summary>
            /// Asynchronous form of DoesPINCodeExist.
            /// </summary>
            public virtual System.IAsyncResult BeginDoesPINCodeExist(string apiKey, string PINCode, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("DoesPINCodeExist", new object[] {
                            apiKey,
                            PINCode}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the existence flag.
            /// </summary>
            public virtual bool EndDoesPINCodeExist(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// PIN existence check that also sends a credential ID to ignore, mirroring the
            /// card-number variant.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.DoesPINCodeExistButIgnore")]
            public virtual bool DoesPINCodeExistButIgnore(string apiKey, string PINCode, int ignoreCredential) {
                return ((bool)(this.Invoke(this, "DoesPINCodeExistButIgnore", new object[] {
                            apiKey,
                            PINCode,
                            ignoreCredential})));
            }
            /// <summary>
            /// Begin form of DoesPINCodeExistButIgnore.
            /// </summary>
            public virtual System.IAsyncResult BeginDoesPINCodeExistButIgnore(string apiKey, string PINCode, int ignoreCredential, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("DoesPINCodeExistButIgnore", new object[] {
                            apiKey,
                            PINCode,
                            ignoreCredential}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool from it.
            /// </summary>
            public virtual bool EndDoesPINCodeExistButIgnore(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Searches personnel by a criteria string and returns DNAPerson objects. includePhoto
            /// and thumbnail are adjacent bools, so swapping them in the array compiles and sends
            /// the flags in each other's places.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.InstantSearch")]
            public virtual DNAPerson[] InstantSearch(string apiKey, string criteria, bool includePhoto, bool thumbnail) {
                return ((DNAPerson[])(this.Invoke(this, "InstantSearch", new object[] {
                            apiKey,
                            criteria,
                            includePhoto,
                            thumbnail})));
            }
            /// <summary>
            /// Asynchronous form of InstantSearch with the same four values.
            /// </summary>
            public virtual System.IAsyncResult BeginInstantSearch(string apiKey, string criteria, bool includePhoto, bool thumbnail, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("InstantSearch", new object[] {
                            apiKey,
                            criteria,
                            includePhoto,
                            thumbnail}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the DNAPerson array from the search.
            /// </summary>
            public virtual DNAPerson[] EndInstantSearch(System.IAsyncResult asyncResult) {
                return this.EndInvoke<DNAPerson[]>(asyncResult);
            }
        
            /// <summary>
            /// Returns plain strings for a criteria string, a lighter reply than the DNAPerson
            /// objects of InstantSearch.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.InstantSearchAutoComplete")]
            public virtual string[] InstantSearchAutoComplete(string apiKey, string criteria) {
                return ((string[])(this.Invoke(this, "InstantSearchAutoComplete", new object[] {
                            apiKey,
                            criteria})));
            }
            /// <summary>
            /// Begin form of InstantSearchAutoComplete.
            /// </summary>
            public virtual System.IAsyncResult BeginInstantSearchAutoComplete(string apiKey, string criteria, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("InstantSearchAutoComplete", new object[] {
                            apiKey,
                            criteria}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the string array.
            /// </summary>
            public virtual string[] EndInstantSearchAutoComplete(System.IAsyncResult asyncResult) {
                return this.EndInvoke<string[]>(asyncResult);
            }
        
            /// <summary>
            /// Sends an edited DNACompanyInfo and returns a bool; unlike AddCompanyInfo it returns
            /// no int.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.ModifyCompanyInfo")]
            public virtual bool ModifyCompanyInfo(string apiKey, DNACompanyInfo companyInfo) {
                return ((bool)(this.Invoke(this, "ModifyCompanyInfo", new object[] {
                            apiKey,
                            companyInfo})));
            }
            /// <summary>
            /// Asynchronous form of ModifyCompanyInfo; leave the object unchanged until the call
            /// completes.
            /// </summary>
            public virtual System.IAsyncResult BeginModifyCompanyInfo(string apiKey, DNACompanyInfo companyInfo, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("ModifyCompanyInfo", new object[] {
                            apiKey,
                            companyInfo}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool for the change.
            /// </summary>
            public virtual bool EndModifyCompanyInfo(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Sends an edited DNACredential and returns a bool.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.ModifyCredential")]
            public virtual bool ModifyCredential(string apiKey, DNACredential dnaCredential) {
                return ((bool)(this.Invoke(this, "ModifyCredential", new object[] {
                            apiKey,
                            dnaCredential})));
            }
            /// <summary>
            /// Begin form of ModifyCredential.
            /// </summary>
            public virtual System.IAsyncResult BeginModifyCredential(string apiKey, DNACredential dnaCredential, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("ModifyCredential", new object[] {
                            apiKey,
                            dnaCredential}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool for the change.
            /// </summary>
            public virtual bool EndModifyCredential(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Sends an access level ID, a temporary-upgrade flag, an upgrade DateTime and an int
            /// duration. All five values are placed in the array unconditionally, so the date and
            /// duration are sent even when the flag is false.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.ModifyCredentialAccessLevel")]
            public virtual bool ModifyCredentialAccessLevel(string apiKey, int accessLevel, bool temporaryUpgrade, System.DateTime upgradeDate, int upgradeDuration) {
                return ((bool)(this.Invoke(this, "ModifyCredentialAccessLevel", new object[] {
                            apiKey,
                            accessLevel,
                            temporaryUpgrade,
                            upgradeDate,
                            upgradeDuration})));
            }
            /// <summary>
            /// Asynchronous form of ModifyCredentialAccessLevel with the same five positional
            /// values.
            /// </summary>
            public virtual System.IAsyncResult BeginModifyCredentialAccessLevel(string apiKey, int accessLevel, bool temporaryUpgrade, System.DateTime upgradeDate, int upgradeDuration, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("ModifyCredentialAccessLevel", new object[] {
                            apiKey,
                            accessLevel,
                            temporaryUpgrade,
                            upgradeDate,
                            upgradeDuration}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool from that call.
            /// </summary>
            public virtual bool EndModifyCredentialAccessLevel(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Sends an edited DNAPerson and returns a bool.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.ModifyPersonnelRecord")]
            public virtual bool ModifyPersonnelRecord(string apiKey, DNAPerson dnaPerson) {
                return ((bool)(this.Invoke(this, "ModifyPersonnelRecord", new object[] {
                            apiKey,
                            dnaPerson})));
            }
            /// <summary>
            /// Begin form of ModifyPersonnelRecord.
            /// </summary>
            public virtual System.IAsyncResult BeginModifyPersonnelRecord(string apiKey, DNAPerson dnaPerson, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("ModifyPersonnelRecord", new object[] {
                            apiKey,
                            dnaPerson}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool for the change.
            /// </summary>
            public virtual bool EndModifyPersonnelRecord(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Sends an access level ID and a time schedule ID, both ints, in that order.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.ModifyPrecisionAccessLevel")]
            public virtual bool ModifyPrecisionAccessLevel(string apiKey, int accessLevel, int timeSchedule) {
                return ((bool)(this.Invoke(this, "ModifyPrecisionAccessLevel", new object[] {
                            apiKey,
                            accessLevel,
                            timeSchedule})));
            }
            /// <summary>
            /// Asynchronous form of ModifyPrecisionAccessLevel.
            /// </summary>
            public virtual System.IAsyncResult BeginModifyPrecisionAccessLevel(string apiKey, int accessLevel, int timeSchedule, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("ModifyPrecisionAccessLevel", new object[] {
                            apiKey,
                            accessLevel,
                            timeSchedule}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns its bool.
            /// </summary>
            public virtual bool EndModifyPrecisionAccessLevel(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Paged form of InstantSearch: PageIndex and PageSize are sent unchanged after the two
            /// flags, and this method does no paging arithmetic. A caller showing 25 rows per page
            /// passes PageSize 25 each time and changes only PageIndex; how the server counts pages
            /// is decided there.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.PagedInstantSearch")]
            public virtual DNAPerson[] PagedInstantSearch(string apiKey, string criteria, bool includePhoto, bool thumbnail, int PageIndex, int PageSize) {
                return ((DNAPerson[])(this.Invoke(this, "PagedInstantSearch", new object[] {
                            apiKey,
                            criteria,
                            includePhoto,
                            thumbnail,
                            PageIndex,
                            PageSize})));
            }
            /// <summary>
            /// Begin form of PagedInstantSearch; all six values keep their order.
            /// </summary>
            public virtual System.IAsyncResult BeginPagedInstantSearch(string apiKey, string criteria, bool includePhoto, bool thumbnail, int PageIndex, int PageSize, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("PagedInstantSearch", new object[] {
                            apiKey,
                            criteria,
                            includePhoto,
                            thumbnail,
                            PageIndex,
                            PageSize}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns one page of DNAPerson results.
            /// </summary>
            public virtual DNAPerson[] EndPagedInstantSearch(System.IAsyncResult asyncResult) {
                return this.EndInvoke<DNAPerson[]>(asyncResult);
            }
        
            /// <summary>
            /// Fetches one DNAPerson by user ID. The third param is named excludePhoto where the
            /// search calls name it includePhoto; names do not travel over XML-RPC, so only the
            /// bool's value and its position reach the server.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.PersonnelByID")]
            public virtual DNAPerson PersonnelByID(string apiKey, int userID, bool excludePhoto, bool thumbnail) {
                return ((DNAPerson)(this.Invoke(this, "PersonnelByID", new object[] {
                            apiKey,
                            userID,
                            excludePhoto,
                            thumbnail})));
            }
            /// <summary>
            /// Asynchronous form of PersonnelByID.
            /// </summary>
            public virtual System.IAsyncResult BeginPersonnelByID(string apiKey, int userID, bool excludePhoto, bool thumbnail, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("PersonnelByID", new object[] {
                            apiKey,
                            userID,
                            excludePhoto,
                            thumbnail}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the DNAPerson from that call.
            /// </summary>
            public virtual DNAPerson EndPersonnelByID(System.IAsyncResult asyncResult) {
                return this.EndInvoke<DNAPerson>(asyncResult);
            }
        
            /// <summary>
            /// Returns people changed relative to a DateTime, with the same photo and thumbnail
            /// flags as InstantSearch and the same time-zone caveat as CredentialsByLastModified.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.PersonnelByLastModified")]
            public virtual DNAPerson[] PersonnelByLastModified(string apiKey, System.DateTime lastModified, bool includePhoto, bool thumbnail) {
                return ((DNAPerson[])(this.Invoke(this, "PersonnelByLastModified", new object[] {
                            apiKey,
                            lastModified,
                            includePhoto,
                            thumbnail})));
            }
            /// <summary>
            /// Begin form of PersonnelByLastModified.
            /// </summary>
            public virtual System.IAsyncResult BeginPersonnelByLastModified(string apiKey, System.DateTime lastModified, bool includePhoto, bool thumbnail, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("PersonnelByLastModified", new object[] {
                            apiKey,
                            lastModified,
                            includePhoto,
                            thumbnail}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the DNAPerson array.
            /// </summary>
            public virtual DNAPerson[] EndPersonnelByLastModified(System.IAsyncResult asyncResult) {
                return this.EndInvoke<DNAPerson[]>(asyncResult);
            }
        
            /// <summary>
            /// Returns the member count of one personnel group as an int.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.PersonnelGroupMemberCount")]
            public virtual int PersonnelGroupMemberCount(string apiKey, int groupId) {
                return ((int)(this.Invoke(this, "PersonnelGroupMemberCount", new object[] {
                            apiKey,
                            groupId})));
            }
            /// <summary>
            /// Asynchronous form of PersonnelGroupMemberCount.
            /// </summary>
            public virtual System.IAsyncResult BeginPersonnelGroupMemberCount(string apiKey, int groupId, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("PersonnelGroupMemberCount", new object[] {
                            apiKey,
                            groupId}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Unboxes the count.
            /// </summary>
            public virtual int EndPersonnelGroupMemberCount(System.IAsyncResult asyncResult) {
                return this.EndInvoke<int>(asyncResult);
            }
        
            /// <summary>
            /// Returns the int IDs the server lists for one user, as a plain int array rather than
            /// group objects.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.PersonnelIsMemberOf")]
            public virtual int[] PersonnelIsMemberOf(string apiKey, int userID) {
                return ((int[])(this.Invoke(this, "PersonnelIsMemberOf", new object[] {
                            apiKey,
                            userID})));
            }
            /// <summary>
            /// Begin form of PersonnelIsMemberOf.
            /// </summary>
            public virtual System.IAsyncResult BeginPersonnelIsMemberOf(string apiKey, int userID, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("PersonnelIsMemberOf", new object[] {
                            apiKey,
                            userID}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the int array.
            /// </summary>
            public virtual int[] EndPersonnelIsMemberOf(System.IAsyncResult asyncResult) {
                return this.EndInvoke<int[]>(asyncResult);
            }
        
            /// <summary>
            /// Returns a person's photo as bytes; the reply carries it as XML-RPC base64, which the
            /// library decodes into the byte array returned here.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.PersonnelPhoto")]
            public virtual byte[] PersonnelPhoto(string apiKey, int userID, bool thumbnail) {
                return ((byte[])(this.Invoke(this, "PersonnelPhoto", new object[] {
                            apiKey,
                            userID,
                            thumbnail})));
            }
            /// <summary>
            /// Asynchronous form of PersonnelPhoto.
            /// </summary>
            public virtual System.IAsyncResult BeginPersonnelPhoto(string apiKey, int userID, bool thumbnail, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("PersonnelPhoto", new object[] {
                            apiKey,
                            userID,
                            thumbnail}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the decoded bytes from that call.
            /// </summary>
            public virtual byte[] EndPersonnelPhoto(System.IAsyncResult asyncResult) {
                return this.EndInvoke<byte[]>(asyncResult);
            }
        
            /// <summary>
            /// Sends the ID named accessLevelID and then a credential ID, in the same positions
            /// that ApplyAccessLevelGroup uses for group and credential.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.RemoveAccessLevelGroup")]
            public virtual bool RemoveAccessLevelGroup(string apiKey, int accessLevelID, int credentialID) {
                return ((bool)(this.Invoke(this, "RemoveAccessLevelGroup", new object[] {
                            apiKey,
                            accessLevelID,
                            credentialID})));
            }
            /// <summary>
            /// Begin form of RemoveAccessLevelGroup.
            /// </summary>
            public virtual System.IAsyncResult BeginRemoveAccessLevelGroup(string apiKey, int accessLevelID, int credentialID, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("RemoveAccessLevelGroup", new object[] {
                            apiKey,
                            accessLevelID,
                            credentialID}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool for the removal.
            /// </summary>
            public virtual bool EndRemoveAccessLevelGroup(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Removes several access level groups from one credential; the credential ID comes
            /// first, mirroring ApplyAccessLevelGroupsToCredential.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.RemoveAccessLevelGroupsFromCredential")]
            public virtual bool RemoveAccessLevelGroupsFromCredential(string apiKey, int credentialId, int[] accessLevelGroups) {
                return ((bool)(this.Invoke(this, "RemoveAccessLevelGroupsFromCredential", new object[] {
                            apiKey,
                            credentialId,
                            accessLevelGroups})));
            }
            /// <summary>
            /// Asynchronous form of RemoveAccessLevelGroupsFromCredential.
            /// </summary>
            public virtual System.IAsyncResult BeginRemoveAccessLevelGroupsFromCredential(string apiKey, int credentialId, int[] accessLevelGroups, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("RemoveAccessLevelGroupsFromCredential", new object[] {
                            apiKey,
                            credentialId,
                            accessLevelGroups}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns its bool.
            /// </summary>
            public virtual bool EndRemoveAccessLevelGroupsFromCredential(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Removes DNACardAccessLevel entries, again sending only the key and the array, like
            /// ApplyCardAccessLevelsToCredential.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.RemoveAccessLevelsFromCredential")]
            public virtual bool RemoveAccessLevelsFromCredential(string apiKey, DNACardAccessLevel[] accessLevels) {
                return ((bool)(this.Invoke(this, "RemoveAccessLevelsFromCredential", new object[] {
                            apiKey,
                            accessLevels})));
            }
            /// <summary>
            /// Begin form of RemoveAccessLevelsFromCredential.
            /// </summary>
            public virtual System.IAsyncResult BeginRemoveAccessLevelsFromCredential(string apiKey, DNACardAccessLevel[] accessLevels, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("RemoveAccessLevelsFromCredential", new object[] {
                            apiKey,
                            accessLevels}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool.
            /// </summary>
            public virtual bool EndRemoveAccessLevelsFromCredential(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Removes all access levels from one credential given only its ID.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.RemoveAllAccessLevelsFromCredential")]
            public virtual bool RemoveAllAccessLevelsFromCredential(string apiKey, int credentialID) {
                return ((bool)(this.Invoke(this, "RemoveAllAccessLevelsFromCredential", new object[] {
                            apiKey,
                            credentialID})));
            }
            /// <summary>
            /// Asynchronous form of RemoveAllAccessLevelsFromCredential.
            /// </summary>
            public virtual System.IAsyncResult BeginRemoveAllAccessLevelsFromCredential(string apiKey, int credentialID, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("RemoveAllAccessLevelsFromCredential", new object[] {
                            apiKey,
                            credentialID}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool.
            /// </summary>
            public virtual bool EndRemoveAllAccessLevelsFromCredential(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Removes all access levels from one person by ID.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.RemoveAllAccessLevelsFromPersonnel")]
            public virtual bool RemoveAllAccessLevelsFromPersonnel(string apiKey, int personnelID) {
                return ((bool)(this.Invoke(this, "RemoveAllAccessLevelsFromPersonnel", new object[] {
                            apiKey,
                            personnelID})));
            }
            /// <summary>
            /// Begin form of RemoveAllAccessLevelsFromPersonnel.
            /// </summary>
            public virtual System.IAsyncResult BeginRemoveAllAccessLevelsFromPersonnel(string apiKey, int personnelID, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("RemoveAllAccessLevelsFromPersonnel", new object[] {
                            apiKey,
                            personnelID}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool.
            /// </summary>
            public virtual bool EndRemoveAllAccessLevelsFromPersonnel(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Removes all access levels from one personnel group by ID.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.RemoveAllAccessLevelsFromPersonnelGroup")]
            public virtual bool RemoveAllAccessLevelsFromPersonnelGroup(string apiKey, int groupID) {
                return ((bool)(this.Invoke(this, "RemoveAllAccessLevelsFromPersonnelGroup", new object[] {
                            apiKey,
                            groupID})));
            }
            /// <summary>
            /// Asynchronous form of RemoveAllAccessLevelsFromPersonnelGroup.
            /// </summary>
            public virtual System.IAsyncResult BeginRemoveAllAccessLevelsFromPersonnelGroup(string apiKey, int groupID, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("RemoveAllAccessLevelsFromPersonnelGroup", new object[] {
                            apiKey,
                            groupID}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool.
            /// </summary>
            public virtual bool EndRemoveAllAccessLevelsFromPersonnelGroup(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Removes a person from a group, person ID first; unlike AddPersonnelToPersonnelGroup
            /// it sends no flag.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.RemovePersonnelFromPersonnelGroup")]
            public virtual bool RemovePersonnelFromPersonnelGroup(string apiKey, int personnelID, int groupID) {
                return ((bool)(this.Invoke(this, "RemovePersonnelFromPersonnelGroup", new object[] {
                            apiKey,
                            personnelID,
                            groupID})));
            }
            /// <summary>
            /// Begin form of RemovePersonnelFromPersonnelGroup.
            /// </summary>
            public virtual System.IAsyncResult BeginRemovePersonnelFromPersonnelGroup(string apiKey, int personnelID, int groupID, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("RemovePersonnelFromPersonnelGroup", new object[] {
                            apiKey,
                            personnelID,
                            groupID}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool for the removal.
            /// </summary>
            public virtual bool EndRemovePersonnelFromPersonnelGroup(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        
            /// <summary>
            /// Returns access levels as TypeRecord entries, sending only the key; the TypeRecord
            /// shape is shared by several lookup lists below.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.RetrieveAccessLevels")]
            public virtual TypeRecord[] RetrieveAccessLevels(string apiKey) {
                return ((TypeRecord[])(this.Invoke(this, "RetrieveAccessLevels", new object[] {
                            apiKey})));
            }
            /// <summary>
            /// Asynchronous form of RetrieveAccessLevels.
            /// </summary>
            public virtual System.IAsyncResult BeginRetrieveAccessLevels(string apiKey, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("RetrieveAccessLevels", new object[] {
                            apiKey}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the TypeRecord array.
            /// </summary>
            public virtual TypeRecord[] EndRetrieveAccessLevels(System.IAsyncResult asyncResult) {
                return this.EndInvoke<TypeRecord[]>(asyncResult);
            }
        
            /// <summary>
            /// Returns TypeRecord entries from RetrieveASSACredentialFormats, with the key as the
            /// only argument.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.RetrieveASSACredentialFormats")]
            public virtual TypeRecord[] RetrieveASSACredentialFormats(string apiKey) {
                return ((TypeRecord[])(this.Invoke(this, "RetrieveASSACredentialFormats", new object[] {
                            apiKey})));
            }
            /// <summary>
            /// Begin form of RetrieveASSACredentialFormats.
            /// </summary>
            public virtual System.IAsyncResult BeginRetrieveASSACredentialFormats(string apiKey, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("RetrieveASSACredentialFormats", new object[] {
                            apiKey}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the TypeRecord array.
            /// </summary>
            public virtual TypeRecord[] EndRetrieveASSACredentialFormats(System.IAsyncResult asyncResult) {
                return this.EndInvoke<TypeRecord[]>(asyncResult);
            }
        
            /// <summary>
            /// Returns DNACardMode objects instead of TypeRecord entries.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.RetrieveCardModes")]
            public virtual DNACardMode[] RetrieveCardModes(string apiKey) {
                return ((DNACardMode[])(this.Invoke(this, "RetrieveCardModes", new object[] {
                            apiKey})));
            }
            /// <summary>
            /// Asynchronous form of RetrieveCardModes.
            /// </summary>
            public virtual System.IAsyncResult BeginRetrieveCardModes(string apiKey, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("RetrieveCardModes", new object[] {
                            apiKey}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the DNACardMode array.
            /// </summary>
            public virtual DNACardMode[] EndRetrieveCardModes(System.IAsyncResult asyncResult) {
                return this.EndInvoke<DNACardMode[]>(asyncResult);
            }
        
            /// <summary>
            /// Returns card types as TypeRecord entries.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.RetrieveCardTypes")]
            public virtual TypeRecord[] RetrieveCardTypes(string apiKey) {
                return ((TypeRecord[])(this.Invoke(this, "RetrieveCardTypes", new object[] {
                            apiKey})));
            }
            /// <summary>
            /// Begin form of RetrieveCardTypes.
            /// </summary>
            public virtual System.IAsyncResult BeginRetrieveCardTypes(string apiKey, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("RetrieveCardTypes", new object[] {
                            apiKey}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the TypeRecord array.
            /// </summary>
            public virtual TypeRecord[] EndRetrieveCardTypes(System.IAsyncResult asyncResult) {
                return this.EndInvoke<TypeRecord[]>(asyncResult);
            }
        
            /// <summary>
            /// Returns every DNACompanyInfo the server sends for the key.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.RetrieveCompanies")]
            public virtual DNACompanyInfo[] RetrieveCompanies(string apiKey) {
                return ((DNACompanyInfo[])(this.Invoke(this, "RetrieveCompanies", new object[] {
                            apiKey})));
            }
            /// <summary>
            /// Asynchronous form of RetrieveCompanies.
            /// </summary>
            public virtual System.IAsyncResult BeginRetrieveCompanies(string apiKey, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("RetrieveCompanies", new object[] {
                            apiKey}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the company array.
            /// </summary>
            public virtual DNACompanyInfo[] EndRetrieveCompanies(System.IAsyncResult asyncResult) {
                return this.EndInvoke<DNACompanyInfo[]>(asyncResult);
            }
        
            /// <summary>
            /// Returns department entities as plain strings.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.RetrieveDepartmentEntities")]
            public virtual string[] RetrieveDepartmentEntities(string apiKey) {
                return ((string[])(this.Invoke(this, "RetrieveDepartmentEntities", new object[] {
                            apiKey})));
            }
            /// <summary>
            /// Begin form of RetrieveDepartmentEntities.
            /// </summary>
            public virtual System.IAsyncResult BeginRetrieveDepartmentEntities(string apiKey, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("RetrieveDepartmentEntities", new object[] {
                            apiKey}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the string array.
            /// </summary>
            public virtual string[] EndRetrieveDepartmentEntities(System.IAsyncResult asyncResult) {
                return this.EndInvoke<string[]>(asyncResult);
            }
        
            /// <summary>
            /// Returns disabled reasons as TypeRecord entries.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.RetrieveDisabledReasons")]
            public virtual TypeRecord[] RetrieveDisabledReasons(string apiKey) {
                return ((TypeRecord[])(this.Invoke(this, "RetrieveDisabledReasons", new object[] {
                            apiKey})));
            }
            /// <summary>
            /// Asynchronous form of RetrieveDisabledReasons.
            /// </summary>
            public virtual System.IAsyncResult BeginRetrieveDisabledReasons(string apiKey, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("RetrieveDisabledReasons", new object[] {
                            apiKey}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the TypeRecord array.
            /// </summary>
            public virtual TypeRecord[] EndRetrieveDisabledReasons(System.IAsyncResult asyncResult) {
                return this.EndInvoke<TypeRecord[]>(asyncResult);
            }
        
            /// <summary>
            /// Returns TypeRecord entries for one DNAHostBasedMacroType. The XmlRpcEnumMapping
            /// attribute with EnumMapping.String makes the library send the enum as its member name
            /// instead of its number, so renaming an enum member changes the string the server
            /// receives.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.RetrieveHostBasedMacros")]
            [CookComputing.XmlRpc.XmlRpcEnumMappingAttribute(CookComputing.XmlRpc.EnumMapping.String)]
            public virtual TypeRecord[] RetrieveHostBasedMacros(string apiKey, DNAHostBasedMacroType macro) {
                return ((TypeRecord[])(this.Invoke(this, "RetrieveHostBasedMacros", new object[] {
                            apiKey,
                            macro})));
            }
            /// <summary>
            /// Like the blocking form, this passes the name RetrieveHostBasedMacros, the method
            /// that carries the enum mapping attribute.
            /// </summary>
            public virtual System.IAsyncResult BeginRetrieveHostBasedMacros(string apiKey, DNAHostBasedMacroType macro, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("RetrieveHostBasedMacros", new object[] {
                            apiKey,
                            macro}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the TypeRecord array.
            /// </summary>
            public virtual TypeRecord[] EndRetrieveHostBasedMacros(System.IAsyncResult asyncResult) {
                return this.EndInvoke<TypeRecord[]>(asyncResult);
            }
        
            /// <summary>
            /// Returns location entities as plain strings.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.RetrieveLocationEntities")]
            public virtual string[] RetrieveLocationEntities(string apiKey) {
                return ((string[])(this.Invoke(this, "RetrieveLocationEntities", new object[] {
                            apiKey})));
            }
            /// <summary>
            /// Begin form of RetrieveLocationEntities.
            /// </summary>
            public virtual System.IAsyncResult BeginRetrieveLocationEntities(string apiKey, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("RetrieveLocationEntities", new object[] {
                            apiKey}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the string array.
            /// </summary>
            public virtual string[] EndRetrieveLocationEntities(System.IAsyncResult asyncResult) {
                return this.EndInvoke<string[]>(asyncResult);
            }
        
            /// <summary>
            /// Returns group members in a window set by skip and take, both sent unchanged. With 20
            /// per page and pages counted from zero, the third page is skip 2 × 20 = 40, take 20;
            /// that arithmetic is the caller's.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.RetrievePersonnelByGroup")]
            public virtual DNAGroupMember[] RetrievePersonnelByGroup(string apiKey, int groupId, int skip, int take) {
                return ((DNAGroupMember[])(this.Invoke(this, "RetrievePersonnelByGroup", new object[] {
                            apiKey,
                            groupId,
                            skip,
                            take})));
            }
            /// <summary>
            /// Asynchronous form of RetrievePersonnelByGroup with the same four values.
            /// </summary>
            public virtual System.IAsyncResult BeginRetrievePersonnelByGroup(string apiKey, int groupId, int skip, int take, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("RetrievePersonnelByGroup", new object[] {
                            apiKey,
                            groupId,
                            skip,
                            take}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the DNAGroupMember array for that window.
            /// </summary>
            public virtual DNAGroupMember[] EndRetrievePersonnelByGroup(System.IAsyncResult asyncResult) {
                return this.EndInvoke<DNAGroupMember[]>(asyncResult);
            }
        
            /// <summary>
            /// Returns personnel groups as DNAPersonnelGroup objects.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.RetrievePersonnelGroups")]
            public virtual DNAPersonnelGroup[] RetrievePersonnelGroups(string apiKey) {
                return ((DNAPersonnelGroup[])(this.Invoke(this, "RetrievePersonnelGroups", new object[] {
                            apiKey})));
            }
            /// <summary>
            /// Begin form of RetrievePersonnelGroups.
            /// </summary>
            public virtual System.IAsyncResult BeginRetrievePersonnelGroups(string apiKey, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("RetrievePersonnelGroups", new object[] {
                            apiKey}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the group array.
            /// </summary>
            public virtual DNAPersonnelGroup[] EndRetrievePersonnelGroups(System.IAsyncResult asyncResult) {
                return this.EndInvoke<DNAPersonnelGroup[]>(asyncResult);
            }
        
            /// <summary>
            /// Returns personnel types as TypeRecord entries.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.RetrievePersonnelTypes")]
            public virtual TypeRecord[] RetrievePersonnelTypes(string apiKey) {
                return ((TypeRecord[])(this.Invoke(this, "RetrievePersonnelTypes", new object[] {
                            apiKey})));
            }
            /// <summary>
            /// Asynchronous form of RetrievePersonnelTypes.
            /// </summary>
            public virtual System.IAsyncResult BeginRetrievePersonnelTypes(string apiKey, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("RetrievePersonnelTypes", new object[] {
                            apiKey}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the TypeRecord array.
            /// </summary>
            public virtual TypeRecord[] EndRetrievePersonnelTypes(System.IAsyncResult asyncResult) {
                return this.EndInvoke<TypeRecord[]>(asyncResult);
            }
        
            /// <summary>
            /// Returns site entities as plain strings.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.RetrieveSiteEntities")]
            public virtual string[] RetrieveSiteEntities(string apiKey) {
                return ((string[])(this.Invoke(this, "RetrieveSiteEntities", new object[] {
                            apiKey})));
            }
            /// <summary>
            /// Begin form of RetrieveSiteEntities.
            /// </summary>
            public virtual System.IAsyncResult BeginRetrieveSiteEntities(string apiKey, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("RetrieveSiteEntities", new object[] {
                            apiKey}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the string array.
            /// </summary>
            public virtual string[] EndRetrieveSiteEntities(System.IAsyncResult asyncResult) {
                return this.EndInvoke<string[]>(asyncResult);
            }
        
            /// <summary>
            /// Returns title entities as plain strings.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.RetrieveTitleEntities")]
            public virtual string[] RetrieveTitleEntities(string apiKey) {
                return ((string[])(this.Invoke(this, "RetrieveTitleEntities", new object[] {
                            apiKey})));
            }
            /// <summary>
            /// Asynchronous form of RetrieveTitleEntities.
            /// </summary>
            public virtual System.IAsyncResult BeginRetrieveTitleEntities(string apiKey, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("RetrieveTitleEntities", new object[] {
                            apiKey}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the string array.
            /// </summary>
            public virtual string[] EndRetrieveTitleEntities(System.IAsyncResult asyncResult) {
                return this.EndInvoke<string[]>(asyncResult);
            }
        
            /// <summary>
            /// Returns trigger codes as TypeRecord entries.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.RetrieveTriggerCodes")]
            public virtual TypeRecord[] RetrieveTriggerCodes(string apiKey) {
                return ((TypeRecord[])(this.Invoke(this, "RetrieveTriggerCodes", new object[] {
                            apiKey})));
            }
            /// <summary>
            /// Begin form of RetrieveTriggerCodes.
            /// </summary>
            public virtual System.IAsyncResult BeginRetrieveTriggerCodes(string apiKey, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("RetrieveTriggerCodes", new object[] {
                            apiKey}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the TypeRecord array.
            /// </summary>
            public virtual TypeRecord[] EndRetrieveTriggerCodes(System.IAsyncResult asyncResult) {
                return this.EndInvoke<TypeRecord[]>(asyncResult);
            }
        
            /// <summary>
            /// Stores biometric bytes for a credential. The BIOType enum goes as its member name
            /// because of the string enum mapping, and the byte array goes as XML-RPC base64, which
            /// turns every 3 bytes into 4 characters, so 3000 bytes become 4000 characters in the
            /// request.
            /// </summary>
            [CookComputing.XmlRpc.XmlRpcMethodAttribute("FlexV1.StoreBiometricData")]
            [CookComputing.XmlRpc.XmlRpcEnumMappingAttribute(CookComputing.XmlRpc.EnumMapping.String)]
            public virtual bool StoreBiometricData(string apiKey, int credentialId, BIOType bioType, byte[] data) {
                return ((bool)(this.Invoke(this, "StoreBiometricData", new object[] {
                            apiKey,
                            credentialId,
                            bioType,
                            data})));
            }
            /// <summary>
            /// Asynchronous form of StoreBiometricData; the byte array is placed in the object
            /// array by reference, so its contents should stay unchanged until the call completes.
            /// </summary>
            public virtual System.IAsyncResult BeginStoreBiometricData(string apiKey, int credentialId, BIOType bioType, byte[] data, System.AsyncCallback __Callback, object __UserData) {
                return this.BeginInvoke("StoreBiometricData", new object[] {
                            apiKey,
                            credentialId,
                            bioType,
                            data}, this, __Callback, __UserData);
            }
        
            /// <summary>
            /// Returns the bool the server sent for the store.
            /// </summary>
            public virtual bool EndStoreBiometricData(System.IAsyncResult asyncResult) {
                return this.EndInvoke<bool>(asyncResult);
            }
        }
    #pragma warning restore 1591
}
