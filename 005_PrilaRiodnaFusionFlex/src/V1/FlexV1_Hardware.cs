/*
 * Acts as a client proxy for a remote XML-RPC hardware query service, with one synchronous wrapper
 * and one Begin/End pair for each remote method named "FlexV1_Hardware.<Name>". Each wrapper packs
 * an API key and any site, controller or record identifiers into an object array in parameter
 * order, and hands it to FlexV1_Base, which performs the call. The synchronous wrappers cast the
 * untyped object that Invoke returns to their declared type. The End methods instead ask EndInvoke
 * for that type through its generic argument. An asynchronous call must be started with a Begin
 * method and finished by passing its IAsyncResult to the End method of the same name.
 */
namespace PrilaRio.dnaFusion.Flex.V1
{
    using CookComputing.XmlRpc;
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.Versioning;

    /// <summary>
    /// Every member is virtual, so a subclass or test double can replace single calls. Overriding a
    /// synchronous method does not change its Begin counterpart, because each Begin method calls
    /// BeginInvoke itself and does not route through the synchronous method.
    /// </summary>
    [System.Reflection.Obfuscation(Exclude=true)]
    public class FlexV1_Hardware : FlexV1_Base
    {
        /// <summary>
        /// Holds the same text as the enclosing namespace. Because it is a public const, other
        /// assemblies that read it copy the value in when they are built, and they keep the old
        /// string until they are rebuilt.
        /// </summary>
        [NonSerialized]
        public const string FlexLibrary = "PrilaRio.dnaFusion.Flex.V1";
        /// <summary>
        /// Version text for this proxy, which no member of this class reads. Like FlexLibrary it is
        /// a const, so an edit reaches other assemblies only when they are recompiled.
        /// </summary>
        [NonSerialized]
        public const string FlexVersion = "1.22";

        /// <summary>
        /// The attribute text is the remote method name. The string literal passed to Invoke below
        /// is this method's own C# name, and nothing checks that literal against the method, so a
        /// rename has to update both places.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindAccessArea")]
        public virtual DNAAccessArea FindAccessArea(string apiKey, int ASite, int AController, int AAccessAreaID)
        {
            // XML-RPC parameters are positional rather than named, so the array order is the
            // contract: apiKey, site, controller, then the access area id. The cast throws
            // InvalidCastException if Invoke hands back an object of any other type.
            return (DNAAccessArea) base.Invoke(this, "FindAccessArea", new object[] { apiKey, ASite, AController, AAccessAreaID });
        }

        /// <summary>
        /// Starts the same remote call without blocking. __Callback and __UserData go to
        /// BeginInvoke unchanged, and the returned IAsyncResult must later be given to
        /// EndFindAccessArea.
        /// </summary>
        public virtual IAsyncResult BeginFindAccessArea(string apiKey, int ASite, int AController, int AAccessAreaID, AsyncCallback __Callback, object __UserData)
        {
            // BeginInvoke takes its arguments in a different order from Invoke: method name and
            // argument array first, then this, then callback and state. The name passed is the
            // synchronous method's name, because only that method carries the XmlRpcMethod
            // attribute.
            return base.BeginInvoke("FindAccessArea", new object[] { apiKey, ASite, AController, AAccessAreaID }, this, __Callback, __UserData);
        }

        public virtual DNAAccessArea EndFindAccessArea(IAsyncResult asyncResult)
        {
            // The generic type argument does the job of the explicit cast on the synchronous path.
            // Keep it equal to FindAccessArea's return type if either one changes.
            return base.EndInvoke<DNAAccessArea>(asyncResult);
        }

        /// <summary>
        /// Collection form of FindAccessArea. It uses the same site and controller scope but sends
        /// no area id, so it returns an array instead of one record.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindAccessAreas")]
        public virtual DNAAccessArea[] FindAccessAreas(string apiKey, int ASite, int AController)
        {
            // Array casts check the runtime array type. A DNAAccessArea[] passes, but an object[]
            // that only holds DNAAccessArea elements would throw InvalidCastException, so the
            // returned array's own element type matters.
            return (DNAAccessArea[]) base.Invoke(this, "FindAccessAreas", new object[] { apiKey, ASite, AController });
        }

        public virtual IAsyncResult BeginFindAccessAreas(string apiKey, int ASite, int AController, AsyncCallback __Callback, object __UserData)
        {
            // This array carries three values, while the one in BeginFindAccessArea carries four.
            // The count and order must match the remote signature, because no local check catches
            // a mismatch.
            return base.BeginInvoke("FindAccessAreas", new object[] { apiKey, ASite, AController }, this, __Callback, __UserData);
        }

        public virtual DNAAccessArea[] EndFindAccessAreas(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNAAccessArea[]>(asyncResult);
        }

        /// <summary>
        /// Takes only a group id besides the key, so no site or controller narrows the lookup. Its
        /// element type, DNAAccessLevelGroupMember, differs from the one
        /// FindAccessLevelGroupMembers returns, despite the similar names.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindAccessLevelGroupMemberMembers")]
        public virtual DNAAccessLevelGroupMember[] FindAccessLevelGroupMemberMembers(string apiKey, int groupId)
        {
            // The literal repeats this method's own name, doubled "Member" included, and has to
            // stay character-for-character identical to it.
            return (DNAAccessLevelGroupMember[]) base.Invoke(this, "FindAccessLevelGroupMemberMembers", new object[] { apiKey, groupId });
        }

        public virtual IAsyncResult BeginFindAccessLevelGroupMemberMembers(string apiKey, int groupId, AsyncCallback __Callback, object __UserData)
        {
            // Forwards the same two values as the synchronous call, then this, the callback and
            // the state object.
            return base.BeginInvoke("FindAccessLevelGroupMemberMembers", new object[] { apiKey, groupId }, this, __Callback, __UserData);
        }

        public virtual DNAAccessLevelGroupMember[] EndFindAccessLevelGroupMemberMembers(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNAAccessLevelGroupMember[]>(asyncResult);
        }

        /// <summary>
        /// Returns DNAAccessLevel[], the same element type as FindAccessLevels, and not the
        /// DNAAccessLevelGroupMember[] of the similarly named method above.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindAccessLevelGroupMembers")]
        public virtual DNAAccessLevel[] FindAccessLevelGroupMembers(string apiKey, int groupId)
        {
            return (DNAAccessLevel[]) base.Invoke(this, "FindAccessLevelGroupMembers", new object[] { apiKey, groupId });
        }

        public virtual IAsyncResult BeginFindAccessLevelGroupMembers(string apiKey, int groupId, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindAccessLevelGroupMembers", new object[] { apiKey, groupId }, this, __Callback, __UserData);
        }

        /// <summary>
        /// The type argument mirrors the DNAAccessLevel[] return of the synchronous call. Asking
        /// for group-member records here would not match what Begin started.
        /// </summary>
        public virtual DNAAccessLevel[] EndFindAccessLevelGroupMembers(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNAAccessLevel[]>(asyncResult);
        }

        /// <summary>
        /// Key-only query: the argument array holds a single element.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindAccessLevelGroups")]
        public virtual DNAAccessLevelGroup[] FindAccessLevelGroups(string apiKey)
        {
            return (DNAAccessLevelGroup[]) base.Invoke(this, "FindAccessLevelGroups", new object[] { apiKey });
        }

        public virtual IAsyncResult BeginFindAccessLevelGroups(string apiKey, AsyncCallback __Callback, object __UserData)
        {
            // As in every method here, apiKey travels to the base class without any local check,
            // so an empty or null key is left for the remote side or the base class to handle.
            return base.BeginInvoke("FindAccessLevelGroups", new object[] { apiKey }, this, __Callback, __UserData);
        }

        public virtual DNAAccessLevelGroup[] EndFindAccessLevelGroups(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNAAccessLevelGroup[]>(asyncResult);
        }

        /// <summary>
        /// Here the parameters are named site, controller and accessLevel, unlike the A-prefixed
        /// names elsewhere. Only their position in the array is sent.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindAccessLevelMembers")]
        public virtual DNAAccessLevelMember[] FindAccessLevelMembers(string apiKey, int site, int controller, int accessLevel)
        {
            // The fourth element selects a single access level, and its members come back as
            // DNAAccessLevelMember[].
            return (DNAAccessLevelMember[]) base.Invoke(this, "FindAccessLevelMembers", new object[] { apiKey, site, controller, accessLevel });
        }

        public virtual IAsyncResult BeginFindAccessLevelMembers(string apiKey, int site, int controller, int accessLevel, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindAccessLevelMembers", new object[] { apiKey, site, controller, accessLevel }, this, __Callback, __UserData);
        }

        public virtual DNAAccessLevelMember[] EndFindAccessLevelMembers(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNAAccessLevelMember[]>(asyncResult);
        }

        /// <summary>
        /// Scoped by site plus controller. FindAccessLevelGroupMembers also yields
        /// DNAAccessLevel[], but it is keyed by a group id.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindAccessLevels")]
        public virtual DNAAccessLevel[] FindAccessLevels(string apiKey, int site, int controller)
        {
            return (DNAAccessLevel[]) base.Invoke(this, "FindAccessLevels", new object[] { apiKey, site, controller });
        }

        public virtual IAsyncResult BeginFindAccessLevels(string apiKey, int site, int controller, AsyncCallback __Callback, object __UserData)
        {
            // Same three values as FindAccessLevels, in the same order.
            return base.BeginInvoke("FindAccessLevels", new object[] { apiKey, site, controller }, this, __Callback, __UserData);
        }

        public virtual DNAAccessLevel[] EndFindAccessLevels(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNAAccessLevel[]>(asyncResult);
        }

        /// <summary>
        /// Unlike FindControllers, this sends no site, so the result is not narrowed to a single
        /// site.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindAllControllers")]
        public virtual DNAController[] FindAllControllers(string apiKey)
        {
            return (DNAController[]) base.Invoke(this, "FindAllControllers", new object[] { apiKey });
        }

        public virtual IAsyncResult BeginFindAllControllers(string apiKey, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindAllControllers", new object[] { apiKey }, this, __Callback, __UserData);
        }

        public virtual DNAController[] EndFindAllControllers(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNAController[]>(asyncResult);
        }

        /// <summary>
        /// Despite "All" in its name, this needs a site. FindDoors narrows further by controller.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindAllDoors")]
        public virtual DNADoor[] FindAllDoors(string apiKey, int ASite)
        {
            return (DNADoor[]) base.Invoke(this, "FindAllDoors", new object[] { apiKey, ASite });
        }

        public virtual IAsyncResult BeginFindAllDoors(string apiKey, int ASite, AsyncCallback __Callback, object __UserData)
        {
            // Two-element array: the key and the site.
            return base.BeginInvoke("FindAllDoors", new object[] { apiKey, ASite }, this, __Callback, __UserData);
        }

        public virtual DNADoor[] EndFindAllDoors(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNADoor[]>(asyncResult);
        }

        /// <summary>
        /// Key-only counterpart of FindMacros, which needs a site and a controller.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindAllMacros")]
        public virtual DNAMacro[] FindAllMacros(string apiKey)
        {
            return (DNAMacro[]) base.Invoke(this, "FindAllMacros", new object[] { apiKey });
        }

        public virtual IAsyncResult BeginFindAllMacros(string apiKey, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindAllMacros", new object[] { apiKey }, this, __Callback, __UserData);
        }

        public virtual DNAMacro[] EndFindAllMacros(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNAMacro[]>(asyncResult);
        }

        /// <summary>
        /// Key-only. FindTimeSchedules narrows by site and controller, and FindTimeSchedulesForSet
        /// by a set id.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindAllTimeSchedules")]
        public virtual DNATimeSchedule[] FindAllTimeSchedules(string apiKey)
        {
            return (DNATimeSchedule[]) base.Invoke(this, "FindAllTimeSchedules", new object[] { apiKey });
        }

        public virtual IAsyncResult BeginFindAllTimeSchedules(string apiKey, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindAllTimeSchedules", new object[] { apiKey }, this, __Callback, __UserData);
        }

        public virtual DNATimeSchedule[] EndFindAllTimeSchedules(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNATimeSchedule[]>(asyncResult);
        }

        /// <summary>
        /// A controller is addressed by two levels, site and controller id, whereas doors,
        /// elevators and subcontrollers need a third, per-controller id.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindController")]
        public virtual DNAController FindController(string apiKey, int ASite, int AControllerID)
        {
            return (DNAController) base.Invoke(this, "FindController", new object[] { apiKey, ASite, AControllerID });
        }

        public virtual IAsyncResult BeginFindController(string apiKey, int ASite, int AControllerID, AsyncCallback __Callback, object __UserData)
        {
            // Three values: the key, the site and the controller id.
            return base.BeginInvoke("FindController", new object[] { apiKey, ASite, AControllerID }, this, __Callback, __UserData);
        }

        public virtual DNAController EndFindController(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNAController>(asyncResult);
        }

        /// <summary>
        /// Site-scoped list. Compare FindAllControllers, which sends only the key and returns the
        /// same DNAController[] type.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindControllers")]
        public virtual DNAController[] FindControllers(string apiKey, int ASite)
        {
            return (DNAController[]) base.Invoke(this, "FindControllers", new object[] { apiKey, ASite });
        }

        public virtual IAsyncResult BeginFindControllers(string apiKey, int ASite, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindControllers", new object[] { apiKey, ASite }, this, __Callback, __UserData);
        }

        public virtual DNAController[] EndFindControllers(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNAController[]>(asyncResult);
        }

        /// <summary>
        /// Returns the generic TypeRecord[] rather than a DNA-specific type. FindTimeScheduleSets
        /// shares that element type, so both End methods use the same type argument.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindDirectCommands")]
        public virtual TypeRecord[] FindDirectCommands(string apiKey)
        {
            return (TypeRecord[]) base.Invoke(this, "FindDirectCommands", new object[] { apiKey });
        }

        public virtual IAsyncResult BeginFindDirectCommands(string apiKey, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindDirectCommands", new object[] { apiKey }, this, __Callback, __UserData);
        }

        public virtual TypeRecord[] EndFindDirectCommands(IAsyncResult asyncResult)
        {
            // Shares its type argument with EndFindTimeScheduleSets.
            return base.EndInvoke<TypeRecord[]>(asyncResult);
        }

        /// <summary>
        /// A door is addressed by three identifiers after the key: site, controller and door id, in
        /// that order.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindDoor")]
        public virtual DNADoor FindDoor(string apiKey, int ASite, int AController, int ADoorID)
        {
            return (DNADoor) base.Invoke(this, "FindDoor", new object[] { apiKey, ASite, AController, ADoorID });
        }

        public virtual IAsyncResult BeginFindDoor(string apiKey, int ASite, int AController, int ADoorID, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindDoor", new object[] { apiKey, ASite, AController, ADoorID }, this, __Callback, __UserData);
        }

        public virtual DNADoor EndFindDoor(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNADoor>(asyncResult);
        }

        /// <summary>
        /// Same address as FindDoor, but it returns DNAPoints. FindElevatorPoints and
        /// FindSubControllerPoints return that type too, so one piece of handling code can process
        /// results from all three.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindDoorPoints")]
        public virtual DNAPoints FindDoorPoints(string apiKey, int ASite, int AController, int ADoorID)
        {
            return (DNAPoints) base.Invoke(this, "FindDoorPoints", new object[] { apiKey, ASite, AController, ADoorID });
        }

        public virtual IAsyncResult BeginFindDoorPoints(string apiKey, int ASite, int AController, int ADoorID, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindDoorPoints", new object[] { apiKey, ASite, AController, ADoorID }, this, __Callback, __UserData);
        }

        public virtual DNAPoints EndFindDoorPoints(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNAPoints>(asyncResult);
        }

        /// <summary>
        /// Lists the doors of one controller. Sending the same site and controller plus an id to
        /// FindDoor returns a single door instead.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindDoors")]
        public virtual DNADoor[] FindDoors(string apiKey, int ASite, int AController)
        {
            return (DNADoor[]) base.Invoke(this, "FindDoors", new object[] { apiKey, ASite, AController });
        }

        public virtual IAsyncResult BeginFindDoors(string apiKey, int ASite, int AController, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindDoors", new object[] { apiKey, ASite, AController }, this, __Callback, __UserData);
        }

        public virtual DNADoor[] EndFindDoors(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNADoor[]>(asyncResult);
        }

        /// <summary>
        /// Follows the same site, controller and item-id pattern as FindDoor, returning one
        /// DNAElevator.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindElevator")]
        public virtual DNAElevator FindElevator(string apiKey, int ASite, int AController, int AElevatorID)
        {
            return (DNAElevator) base.Invoke(this, "FindElevator", new object[] { apiKey, ASite, AController, AElevatorID });
        }

        public virtual IAsyncResult BeginFindElevator(string apiKey, int ASite, int AController, int AElevatorID, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindElevator", new object[] { apiKey, ASite, AController, AElevatorID }, this, __Callback, __UserData);
        }

        public virtual DNAElevator EndFindElevator(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNAElevator>(asyncResult);
        }

        /// <summary>
        /// Same four-value address as FindElevator, returning the DNAPoints type shared with the
        /// door and subcontroller point queries.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindElevatorPoints")]
        public virtual DNAPoints FindElevatorPoints(string apiKey, int ASite, int AController, int AElevatorID)
        {
            return (DNAPoints) base.Invoke(this, "FindElevatorPoints", new object[] { apiKey, ASite, AController, AElevatorID });
        }

        public virtual IAsyncResult BeginFindElevatorPoints(string apiKey, int ASite, int AController, int AElevatorID, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindElevatorPoints", new object[] { apiKey, ASite, AController, AElevatorID }, this, __Callback, __UserData);
        }

        public virtual DNAPoints EndFindElevatorPoints(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNAPoints>(asyncResult);
        }

        /// <summary>
        /// List form of FindElevator, without the elevator id.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindElevators")]
        public virtual DNAElevator[] FindElevators(string apiKey, int ASite, int AController)
        {
            return (DNAElevator[]) base.Invoke(this, "FindElevators", new object[] { apiKey, ASite, AController });
        }

        public virtual IAsyncResult BeginFindElevators(string apiKey, int ASite, int AController, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindElevators", new object[] { apiKey, ASite, AController }, this, __Callback, __UserData);
        }

        public virtual DNAElevator[] EndFindElevators(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNAElevator[]>(asyncResult);
        }

        /// <summary>
        /// Floors are listed per site and controller, and this class offers no lookup for a single
        /// floor.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindFloors")]
        public virtual DNAFloor[] FindFloors(string apiKey, int ASite, int AController)
        {
            return (DNAFloor[]) base.Invoke(this, "FindFloors", new object[] { apiKey, ASite, AController });
        }

        public virtual IAsyncResult BeginFindFloors(string apiKey, int ASite, int AController, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindFloors", new object[] { apiKey, ASite, AController }, this, __Callback, __UserData);
        }

        public virtual DNAFloor[] EndFindFloors(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNAFloor[]>(asyncResult);
        }

        /// <summary>
        /// Controller-scoped macro list. FindAllMacros drops both identifiers.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindMacros")]
        public virtual DNAMacro[] FindMacros(string apiKey, int site, int controller)
        {
            return (DNAMacro[]) base.Invoke(this, "FindMacros", new object[] { apiKey, site, controller });
        }

        public virtual IAsyncResult BeginFindMacros(string apiKey, int site, int controller, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindMacros", new object[] { apiKey, site, controller }, this, __Callback, __UserData);
        }

        public virtual DNAMacro[] EndFindMacros(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNAMacro[]>(asyncResult);
        }

        /// <summary>
        /// Four-value address ending in a monitor point group id.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindMonitorPointGroup")]
        public virtual DNAMonitorPointGroup FindMonitorPointGroup(string apiKey, int ASite, int AController, int AMonitorPointGroupID)
        {
            return (DNAMonitorPointGroup) base.Invoke(this, "FindMonitorPointGroup", new object[] { apiKey, ASite, AController, AMonitorPointGroupID });
        }

        public virtual IAsyncResult BeginFindMonitorPointGroup(string apiKey, int ASite, int AController, int AMonitorPointGroupID, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindMonitorPointGroup", new object[] { apiKey, ASite, AController, AMonitorPointGroupID }, this, __Callback, __UserData);
        }

        public virtual DNAMonitorPointGroup EndFindMonitorPointGroup(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNAMonitorPointGroup>(asyncResult);
        }

        /// <summary>
        /// Returns DNAMonitorPointGroupPoints, a type of its own, while the door, elevator and
        /// subcontroller point queries share DNAPoints. Code that handles DNAPoints cannot take
        /// this result unchanged.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindMonitorPointGroupPoints")]
        public virtual DNAMonitorPointGroupPoints FindMonitorPointGroupPoints(string apiKey, int site, int controller, int monitorPointGroupID)
        {
            return (DNAMonitorPointGroupPoints) base.Invoke(this, "FindMonitorPointGroupPoints", new object[] { apiKey, site, controller, monitorPointGroupID });
        }

        public virtual IAsyncResult BeginFindMonitorPointGroupPoints(string apiKey, int site, int controller, int monitorPointGroupID, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindMonitorPointGroupPoints", new object[] { apiKey, site, controller, monitorPointGroupID }, this, __Callback, __UserData);
        }

        public virtual DNAMonitorPointGroupPoints EndFindMonitorPointGroupPoints(IAsyncResult asyncResult)
        {
            // The type argument differs from the DNAPoints used by the other point End methods.
            return base.EndInvoke<DNAMonitorPointGroupPoints>(asyncResult);
        }

        /// <summary>
        /// List form of FindMonitorPointGroup, scoped by site and controller.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindMonitorPointGroups")]
        public virtual DNAMonitorPointGroup[] FindMonitorPointGroups(string apiKey, int ASite, int AController)
        {
            return (DNAMonitorPointGroup[]) base.Invoke(this, "FindMonitorPointGroups", new object[] { apiKey, ASite, AController });
        }

        public virtual IAsyncResult BeginFindMonitorPointGroups(string apiKey, int ASite, int AController, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindMonitorPointGroups", new object[] { apiKey, ASite, AController }, this, __Callback, __UserData);
        }

        public virtual DNAMonitorPointGroup[] EndFindMonitorPointGroups(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNAMonitorPointGroup[]>(asyncResult);
        }

        /// <summary>
        /// The site is the only identifier, and one DNASiteDriver comes back for it.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindSiteDriver")]
        public virtual DNASiteDriver FindSiteDriver(string apiKey, int ASite)
        {
            return (DNASiteDriver) base.Invoke(this, "FindSiteDriver", new object[] { apiKey, ASite });
        }

        public virtual IAsyncResult BeginFindSiteDriver(string apiKey, int ASite, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindSiteDriver", new object[] { apiKey, ASite }, this, __Callback, __UserData);
        }

        public virtual DNASiteDriver EndFindSiteDriver(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNASiteDriver>(asyncResult);
        }

        /// <summary>
        /// Key-only list form of FindSiteDriver.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindSiteDrivers")]
        public virtual DNASiteDriver[] FindSiteDrivers(string apiKey)
        {
            return (DNASiteDriver[]) base.Invoke(this, "FindSiteDrivers", new object[] { apiKey });
        }

        public virtual IAsyncResult BeginFindSiteDrivers(string apiKey, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindSiteDrivers", new object[] { apiKey }, this, __Callback, __UserData);
        }

        public virtual DNASiteDriver[] EndFindSiteDrivers(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNASiteDriver[]>(asyncResult);
        }

        /// <summary>
        /// Same three-identifier address pattern as doors and elevators, ending in a subcontroller
        /// id.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindSubController")]
        public virtual DNASubController FindSubController(string apiKey, int ASite, int AController, int ASubControllerID)
        {
            return (DNASubController) base.Invoke(this, "FindSubController", new object[] { apiKey, ASite, AController, ASubControllerID });
        }

        public virtual IAsyncResult BeginFindSubController(string apiKey, int ASite, int AController, int ASubControllerID, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindSubController", new object[] { apiKey, ASite, AController, ASubControllerID }, this, __Callback, __UserData);
        }

        public virtual DNASubController EndFindSubController(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNASubController>(asyncResult);
        }

        /// <summary>
        /// Returns DNAPoints, like FindDoorPoints and FindElevatorPoints.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindSubControllerPoints")]
        public virtual DNAPoints FindSubControllerPoints(string apiKey, int ASite, int AController, int ASubControllerID)
        {
            return (DNAPoints) base.Invoke(this, "FindSubControllerPoints", new object[] { apiKey, ASite, AController, ASubControllerID });
        }

        public virtual IAsyncResult BeginFindSubControllerPoints(string apiKey, int ASite, int AController, int ASubControllerID, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindSubControllerPoints", new object[] { apiKey, ASite, AController, ASubControllerID }, this, __Callback, __UserData);
        }

        public virtual DNAPoints EndFindSubControllerPoints(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNAPoints>(asyncResult);
        }

        /// <summary>
        /// List form of FindSubController, without the subcontroller id.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindSubControllers")]
        public virtual DNASubController[] FindSubControllers(string apiKey, int ASite, int AController)
        {
            return (DNASubController[]) base.Invoke(this, "FindSubControllers", new object[] { apiKey, ASite, AController });
        }

        public virtual IAsyncResult BeginFindSubControllers(string apiKey, int ASite, int AController, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindSubControllers", new object[] { apiKey, ASite, AController }, this, __Callback, __UserData);
        }

        public virtual DNASubController[] EndFindSubControllers(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNASubController[]>(asyncResult);
        }

        /// <summary>
        /// Looked up by schedule id alone. Unlike FindTimeSchedules, this call sends no site or
        /// controller.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindTimeSchedule")]
        public virtual DNATimeSchedule FindTimeSchedule(string apiKey, int ATimeScheduleID)
        {
            return (DNATimeSchedule) base.Invoke(this, "FindTimeSchedule", new object[] { apiKey, ATimeScheduleID });
        }

        public virtual IAsyncResult BeginFindTimeSchedule(string apiKey, int ATimeScheduleID, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindTimeSchedule", new object[] { apiKey, ATimeScheduleID }, this, __Callback, __UserData);
        }

        public virtual DNATimeSchedule EndFindTimeSchedule(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNATimeSchedule>(asyncResult);
        }

        /// <summary>
        /// Site-and-controller-scoped schedule list. FindAllTimeSchedules takes only the key.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindTimeSchedules")]
        public virtual DNATimeSchedule[] FindTimeSchedules(string apiKey, int ASite, int AController)
        {
            return (DNATimeSchedule[]) base.Invoke(this, "FindTimeSchedules", new object[] { apiKey, ASite, AController });
        }

        public virtual IAsyncResult BeginFindTimeSchedules(string apiKey, int ASite, int AController, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindTimeSchedules", new object[] { apiKey, ASite, AController }, this, __Callback, __UserData);
        }

        public virtual DNATimeSchedule[] EndFindTimeSchedules(IAsyncResult asyncResult)
        {
            return base.EndInvoke<DNATimeSchedule[]>(asyncResult);
        }

        /// <summary>
        /// Returns the same TypeRecord[] shape as FindDirectCommands and sends only the key.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindTimeScheduleSets")]
        public virtual TypeRecord[] FindTimeScheduleSets(string apiKey)
        {
            return (TypeRecord[]) base.Invoke(this, "FindTimeScheduleSets", new object[] { apiKey });
        }

        public virtual IAsyncResult BeginFindTimeScheduleSets(string apiKey, AsyncCallback __Callback, object __UserData)
        {
            return base.BeginInvoke("FindTimeScheduleSets", new object[] { apiKey }, this, __Callback, __UserData);
        }

        public virtual TypeRecord[] EndFindTimeScheduleSets(IAsyncResult asyncResult)
        {
            return base.EndInvoke<TypeRecord[]>(asyncResult);
        }

        /// <summary>
        /// setId is the second and last element of the array. The result is a DNATimeSchedule[],
        /// like the other schedule lists.
        /// </summary>
        [XmlRpcMethod("FlexV1_Hardware.FindTimeSchedulesForSet")]
        public virtual DNATimeSchedule[] FindTimeSchedulesForSet(string apiKey, int setId)
        {
            return (DNATimeSchedule[]) base.Invoke(this, "FindTimeSchedulesForSet", new object[] { apiKey, setId });
        }

        public virtual IAsyncResult BeginFindTimeSchedulesForSet(string apiKey, int setId, AsyncCallback __Callback, object __UserData)
        {
            // The key and setId are forwarded, followed by this, the callback and the state
            // object.
            return base.BeginInvoke("FindTimeSchedulesForSet", new object[] { apiKey, setId }, this, __Callback, __UserData);
        }

        public virtual DNATimeSchedule[] EndFindTimeSchedulesForSet(IAsyncResult asyncResult)
        {
            // Uses the same type argument as EndFindTimeSchedules and EndFindAllTimeSchedules.
            return base.EndInvoke<DNATimeSchedule[]>(asyncResult);
        }
    }
}
