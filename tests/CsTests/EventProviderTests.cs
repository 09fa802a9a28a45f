/*
 * Checks the DaldaTor event provider against a fake connection point container: adding a handler
 * looks up the connection point and advises a sink that forwards calls, ref arguments included, to
 * the handler; removing the last handler or disposing unadvises; and a later add looks the point
 * up again. FakeContainer counts FindConnectionPoint calls in Lookups and keeps advised sinks by
 * cookie, so tests can count them and call a sink directly.
 */
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices.ComTypes;
using DaldaTor;
using PrKBIOMAXctl;
using Xunit;

namespace CsTests
{
    // The caller's side: a container with one connection point that keeps the advised sinks.
    class FakeContainer : IConnectionPointContainer, IConnectionPoint
    {
        public int Lookups;
        public Dictionary<int, __KBIOMAXctl> Sinks = new Dictionary<int, __KBIOMAXctl>();
        int lastCookie;

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            // Failing here means the provider asked for a connection point other than the
            // __KBIOMAXctl sink interface.
            Assert.Equal(typeof(__KBIOMAXctl).GUID, riid);
            Lookups++;
            ppCP = this;
        }
        public void Advise(object pUnkSink, out int pdwCookie) { pdwCookie = ++lastCookie; Sinks.Add(pdwCookie, (__KBIOMAXctl)pUnkSink); }
        /// <summary>
        /// Asserting the removal makes an Unadvise with an unknown or repeated cookie fail the
        /// test.
        /// </summary>
        public void Unadvise(int dwCookie) { Assert.True(Sinks.Remove(dwCookie)); }
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) { throw new NotImplementedException(); }
        public void GetConnectionInterface(out Guid pIID) { pIID = typeof(__KBIOMAXctl).GUID; }
        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) { ppCPC = this; }
        public void EnumConnections(out IEnumConnections ppEnum) { throw new NotImplementedException(); }
    }

    public class EventProviderTests
    {
        [Fact]
        public void AddingAHandlerAdvisesASinkThatReachesIt()
        {
            var container = new FakeContainer();
            var provider = new __KBIOMAXdll_EventProvider(container);
            string got = null;
            provider.OnKey += (ref string key) => { got = key; key = "seen"; };

            __KBIOMAXctl sink = Assert.Single(container.Sinks.Values);
            string k = "A";
            sink.OnKey(ref k);

            Assert.Equal("A", got);
            // k comes back as "seen" only if the sink passes the ref argument through to the
            // handler and back out.
            Assert.Equal("seen", k);
        }

        [Fact]
        public void RemovingTheLastHandlerUnadvisesAndReleasesTheConnectionPoint()
        {
            var container = new FakeContainer();
            var provider = new __KBIOMAXdll_EventProvider(container);
            __KBIOMAXctl_OnTrackEventHandler handler = (ref string track) => { };
            provider.OnTrack += handler;

            provider.OnTrack -= handler;
            Assert.Empty(container.Sinks);

            provider.OnTrack += handler;
            // Two lookups: one for the first add and one for the add after the connection point
            // was released; a provider that kept the point would show one.
            Assert.Equal(2, container.Lookups);
            Assert.Single(container.Sinks);
        }

        [Fact]
        public void DisposingUnadvisesEverySinkAndALaterAddLooksUpAgain()
        {
            var container = new FakeContainer();
            var provider = new __KBIOMAXdll_EventProvider(container);
            provider.OnKey += (ref string key) => { };
            provider.OnTrack += (ref string track) => { };

            provider.Dispose();
            Assert.Empty(container.Sinks);

            provider.OnKey += (ref string key) => { };
            Assert.Equal(2, container.Lookups);
            Assert.Single(container.Sinks);
        }

        [Fact]
        public void RemovingAHandlerNeverAddedChangesNothing()
        {
            var container = new FakeContainer();
            var provider = new __KBIOMAXdll_EventProvider(container);
            provider.AnsInputFP += (ref string ins, ref string data) => { };

            // This lambda is a new delegate, not equal to the one added, so the removal finds
            // nothing: no Unadvise and no extra lookup.
            provider.AnsInputFP -= (ref string ins, ref string data) => { };

            Assert.Single(container.Sinks);
            Assert.Equal(1, container.Lookups);
        }
    }
}
