/*
 * Runs the Flex client against an in-process access-control server that xUnit starts once for the
 * whole test class through IClassFixture, on a free loopback port. Each test builds class proxies
 * (AFlexService subclasses with Url set) or interface proxies from XmlRpcProxy.Create, and checks
 * replies, faults and Begin/End calls. Because all tests share one server, state written by one
 * test (doors, alarms, events, people) can be seen by others, so tests either read a baseline
 * first or count only what they create themselves.
 */
using System;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using CookComputing.XmlRpc;
using PrilaRio.dnaFusion.Flex.Common;
using PrilaRio.dnaFusion.Flex.V1;
using Xunit;

namespace Flex.Tests
{
    /// <summary>The access-control stand-in on a free 127.0.0.1 port, for the whole test class.</summary>
    public class StandIn : IDisposable
    {
        /// <summary>
        /// The only key the server accepts; WrongKeyIsAFault shows any other key comes back as a
        /// fault with code 2 and the text "Invalid apiKey".
        /// </summary>
        public const string Key = "test-key";
        public readonly AccessControlServer.Server Server;

        public StandIn()
        {
            // Port 0 lets the OS pick a free port; the probe is stopped so the server can bind the
            // same port straight afterwards.
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            int port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            Server = new AccessControlServer.Server(port, Key);
            Server.Start();
        }

        public void Dispose() { Server.Dispose(); }
    }

    public class FlexClientTests : IClassFixture<StandIn>
    {
        const string Key = StandIn.Key;
        readonly string url;

        /// <summary>
        /// xUnit passes the same StandIn to every test instance, so all tests talk to one server at
        /// one Url.
        /// </summary>
        public FlexClientTests(StandIn standIn) { url = standIn.Server.Url; }

        /// <summary>
        /// Each call gives a fresh class proxy with only Url set; the key is passed on every call
        /// instead.
        /// </summary>
        T Svc<T>() where T : AFlexService, new() { return new T { Url = url }; }

        [Fact]
        public void ServiceVersionAndPermissions()
        {
            var info = XmlRpcProxy.Create<IFlexInfo>(url);
            Assert.Equal("1.22", info.Version());
            Assert.Equal("1.22", info.Clients().Single().Version);
            // CanInvoke answers with the names of methods the key may call; one name is enough for
            // this check.
            Assert.Contains("FlexV1_DNAFusion.ControlDoorMode", XmlRpcProxy.Create<IFlexPermissions>(url).CanInvoke(Key));
        }

        [Fact]
        public void OperatorValidateAndLogOff()
        {
            var op = Svc<FlexV1_Operator>();
            Assert.True(op.Validate(Key, "operator", "secret").Valid);
            Assert.False(op.Validate(Key, "operator", "guess").Valid);
            // LogOff returns nothing, so this passes as long as no fault is thrown.
            op.LogOff(Key, "operator", "end of shift");
        }

        [Fact]
        public void FindDoorsAndHardware()
        {
            var hw = Svc<FlexV1_Hardware>();
            Assert.Equal(new[] { 1, 2, 3 }, hw.FindAllDoors(Key, 1).Select(d => d.Door));
            Assert.Equal("Back door", hw.FindDoor(Key, 1, 1, 2).Description);
            Assert.Equal(1, hw.FindAllControllers(Key).Single().Controller);
        }

        [Fact]
        public void SetDoorModeAndMomentaryUnlock()
        {
            var fusion = Svc<FlexV1_DNAFusion>();
            // The packed address from FindDoor is the key that RetrieveStatus looks the door up
            // by.
            long door = Svc<FlexV1_Hardware>().FindDoor(Key, 1, 1, 1).PackedAddress;
            fusion.ControlDoorMode(Key, 1, 1, 1, DNADoorMode.Locked);
            fusion.MomentaryUnlockDoor(Key, 1, 1, 1);
            // The door still reports Locked after the momentary unlock, so the unlock does not
            // change the mode that status returns.
            Assert.Equal(DNADoorMode.Locked, Svc<FlexV1_HardwareStatus>().RetrieveStatus(Key, new[] { door }).Single().DoorMode);
        }

        [Fact]
        public void LiveStatusAndAlarms()
        {
            var status = Svc<FlexV1_HardwareStatus>();
            long[] door = { Svc<FlexV1_Hardware>().FindDoor(Key, 1, 1, 2).PackedAddress };
            // The answer is one bool per site asked for, in the same order: site 1 connected, site
            // 2 not.
            Assert.Equal(new[] { true, false }, status.ConnectedToSites(Key, new[] { 1, 2 }));
            // The door is returned only if it changed after the given time: from an hour ago it
            // comes back as CardOnly, and from an hour ahead the list is empty.
            Assert.Equal(DNADoorMode.CardOnly, status.RetrieveUpdatedStatus(Key, door, DateTime.Now.AddHours(-1)).Single().DoorMode);
            Assert.Empty(status.RetrieveUpdatedStatus(Key, door, DateTime.Now.AddHours(1)));
            Assert.Equal("Back door forced open", status.CurrentAlarms(Key).Single().Description);
        }

        [Fact]
        public void SendEventAndMarkAlarmPending()
        {
            var fusion = Svc<FlexV1_DNAFusion>();
            var status = Svc<FlexV1_HardwareStatus>();
            Assert.True(fusion.SendEvent(Key, new DNASendEvent { Site = 1, Controller = 1, Description = "Guard tour started" }));
            // The alarm object read back from CurrentAlarms is sent back with the Set action; a
            // second read then shows Pending and the dispatch text.
            fusion.PendingAlarm(Key, status.CurrentAlarms(Key).Single(), PendingAlarm.Set, "Guard sent");
            DNAFusionAlarm alarm = status.CurrentAlarms(Key).Single();
            Assert.True(alarm.Pending);
            Assert.Equal("Guard sent", alarm.DispatchText);
        }

        [Fact]
        public void EventFeed()
        {
            var events = Svc<FlexV1_Events>();
            // DefaultIfEmpty makes Max give 0 when there are no events yet; passing the highest ID
            // seen so far to the second Get returns only the event sent after it, so events from
            // other tests do not get in the way.
            long last = events.Get(Key, 0, 0, 1000, new DNAEventFilter[0]).Select(e => e.EventID).DefaultIfEmpty().Max();
            Svc<FlexV1_DNAFusion>().SendEvent(Key, new DNASendEvent { Description = "Feed check" });
            Assert.Equal("Feed check", events.Get(Key, last, 0, 10, new[] { DNAEventFilter.Access }).Single().Description);
            Assert.Equal("Access", events.RetrieveEventGroups(Key)[0].Name);
        }

        [Fact]
        public void AddFindAndDeletePerson()
        {
            var flex = Svc<FlexV1>();
            byte[] photo = { 1, 2, 255 };
            // The returned ID is used for every later lookup; the photo bytes go out as base64 and
            // must come back unchanged.
            int id = flex.AddPersonnelRecord(Key, new DNAPerson { FirstName = "Ada", LastName = "Lovelace", Photo = photo });
            Assert.Equal("Lovelace", flex.PersonnelByID(Key, id, true, false).LastName);
            // The lower-case search term still finds "Lovelace", so InstantSearch ignores case.
            Assert.Equal(id, flex.InstantSearch(Key, "lovelace", false, false).Single().UserID);
            Assert.Equal(photo, flex.PersonnelPhoto(Key, id, false));
            Assert.True(flex.DeletePersonnelRecord(Key, id));
            Assert.Empty(flex.InstantSearch(Key, "lovelace", false, false));
        }

        [Fact]
        public void Credentials()
        {
            var flex = Svc<FlexV1>();
            int user = flex.AddPersonnelRecord(Key, new DNAPerson { FirstName = "Card", LastName = "Holder" });
            // AddCredential returns the new credential's ID, which DeactivateCredentialByID and
            // CredentialByID then use.
            int id = flex.AddCredential(Key, new DNACredential { UserID = user, CardNumber = "12345", Active = true }, false);
            Assert.Equal("12345", flex.CredentialsByUserID(Key, user).Single().CardNumber);
            Assert.True(flex.DeactivateCredentialByID(Key, id, 1));
            Assert.False(flex.CredentialByID(Key, id).Active);
        }

        [Fact]
        public void AccessLevelsAppliedToCredential()
        {
            var flex = Svc<FlexV1>();
            int id = flex.AddCredential(Key, new DNACredential { CardNumber = "777", Active = true }, false);
            // The levels found for site 1 are applied whole, and reading them back gives levels 1
            // and 2.
            Assert.True(flex.ApplyAccessLevelsToCredential(Key, id, Svc<FlexV1_Hardware>().FindAccessLevels(Key, 1, 1)));
            Assert.Equal(new[] { 1, 2 }, flex.AccessLevelsAssignedToCredential(Key, id).Select(l => l.AccessLevel));
        }

        [Fact]
        public void LookupLists()
        {
            var flex = Svc<FlexV1>();
            Assert.Equal("Proximity", flex.RetrieveCardTypes(Key)[0].Name);
            Assert.Equal("SiteName", flex.ClientSettings(Key).Single().Name);
        }

        [Fact]
        public void TraceHistoryWithCount()
        {
            // Two unlocks of door 3 are made here, so the count of 2 holds only while no other
            // test unlocks that door.
            Svc<FlexV1_DNAFusion>().MomentaryUnlockDoor(Key, 1, 1, 3);
            Svc<FlexV1_DNAFusion>().MomentaryUnlockDoor(Key, 1, 1, 3);
            var info = Svc<FlexV1_InfoReady>();
            DateTime from = DateTime.Now.AddHours(-1), to = DateTime.Now.AddHours(1);
            Assert.Equal(2, info.DoorTraceHistoryCount(Key, 1, 1, 3, from, to, false, true, true));
            Assert.Equal("Momentary unlock", info.DoorTraceHistory(Key, 1, 5, 1, 1, 3, from, to, false, true, true).Single().Description);
        }

        [Fact]
        public void WrongKeyIsAFault()
        {
            // A bad key fails the same way through a class proxy and through an interface proxy:
            // the server's fault reaches the caller as XmlRpcFaultException.
            var fault = Assert.Throws<XmlRpcFaultException>(() => Svc<FlexV1_Hardware>().FindAllDoors("wrong", 1));
            Assert.Equal("Invalid apiKey", fault.FaultString);
            fault = Assert.Throws<XmlRpcFaultException>(() => XmlRpcProxy.Create<IFlexPermissions>(url).CanInvoke("wrong"));
            Assert.Equal(2, fault.FaultCode);
        }

        [Fact]
        public void AsyncBeginEnd()
        {
            var hw = Svc<FlexV1_Hardware>();
            var called = new ManualResetEvent(false);
            // End blocks until the reply arrives; the async result sets its wait handle before
            // calling the callback, so End can return before the callback has run, which is why
            // the test waits up to five seconds on called.
            IAsyncResult ar = hw.BeginFindAllDoors(Key, 1, r => called.Set(), "state");
            Assert.Equal(3, hw.EndFindAllDoors(ar).Length);
            Assert.Equal("state", ar.AsyncState);
            Assert.True(called.WaitOne(5000));
            // The wrong key does not fail at Begin; the fault is kept and thrown only when End is
            // called.
            Assert.Throws<XmlRpcFaultException>(() => hw.EndFindAllDoors(hw.BeginFindAllDoors("wrong", 1, null, null)));
            var events = XmlRpcProxy.Create<IFlexV1_Events_Async>(url);
            // Interface proxies take the same Begin/End pair, here with no callback and no state.
            Assert.Equal("Access", events.EndRetrieveEventGroups(events.BeginRetrieveEventGroups(Key, null, null))[0].Name);
        }
    }
}
