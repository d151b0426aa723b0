/*
 * Checks that the event providers named by ComEventInterfaceAttribute on the AutoCAD _Event
 * interfaces connect to an AcadStandIn's connection points, pass raised events to delegates, and
 * return ref arguments. Each test builds providers through Provider, subscribes handlers that log
 * to calls, raises events through acad, and asserts on the log, the sinks and the lookup count.
 * Dispose then disposes every provider that was created.
 */
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using AutoCAD.StandIn;
using Xunit;

namespace AutoCAD.Tests
{
    public class EventProviderTests : IDisposable
    {
        /// <summary>
        /// The connection-point container handed to every provider; its Sinks and Lookups are what
        /// the assertions inspect.
        /// </summary>
        private readonly AcadStandIn acad = new AcadStandIn();
        /// <summary>
        /// Handlers append here in the order they run, so the assertions compare whole sequences.
        /// </summary>
        private readonly List<string> calls = new List<string>();
        private readonly List<IDisposable> providers = new List<IDisposable>();

        /// <summary>The provider the runtime creates for the _Event interface T.</summary>
        private T Provider<T>()
        {
            // The attribute on the _Event interface names the provider class, and acad is passed
            // as that class's constructor argument.
            ComEventInterfaceAttribute attribute = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(typeof(T), typeof(ComEventInterfaceAttribute));
            T provider = (T)Activator.CreateInstance(attribute.EventProvider, acad);
            // Kept so that Dispose can dispose each provider after the test.
            providers.Add((IDisposable)provider);
            return provider;
        }

        /// <summary>
        /// Mono, unlike .NET, may release a COM wrapper before a provider's Finalize reaches it, so
        /// no provider is left to the finalizer with sinks still advised.
        /// </summary>
        public void Dispose()
        {
            providers.ForEach(provider => provider.Dispose());
        }

        [Fact]
        public void ApplicationEventsReachHandlersAndRefArgumentsComeBack()
        {
            _DAcadApplicationEvents_Event events = Provider<_DAcadApplicationEvents_Event>();
            // The handler logs the incoming name and then overwrites it; Raise passes fileName by
            // ref through the sink, so "b.dwg" comes back.
            events.add_BeginOpen((ref string FileName) => { calls.Add(FileName); FileName = "b.dwg"; });
            // Cancel arrives false, which logs "quit False", and the true set here reaches cancel.
            events.add_BeginQuit((ref bool Cancel) => { calls.Add("quit " + Cancel); Cancel = true; });

            string fileName = "a.dwg";
            bool cancel = false;
            acad.Raise<_DAcadApplicationEvents>(sink => sink.BeginOpen(ref fileName));
            acad.Raise<_DAcadApplicationEvents>(sink => sink.BeginQuit(ref cancel));

            Assert.Equal(new[] { "a.dwg", "quit False" }, calls);
            Assert.Equal("b.dwg", fileName);
            Assert.True(cancel);
        }

        [Fact]
        public void DocumentEventsReachHandlers()
        {
            _DAcadDocumentEvents_Event events = Provider<_DAcadDocumentEvents_Event>();
            // These document events are subscribed with +=, where the application events use the
            // add_ methods.
            events.BeginSave += FileName => calls.Add("save " + FileName);
            events.ObjectErased += ObjectID => calls.Add("erased " + ObjectID);

            acad.Raise<_DAcadDocumentEvents>(sink => sink.BeginSave("a.dwg"));
            acad.Raise<_DAcadDocumentEvents>(sink => sink.ObjectErased(42));

            Assert.Equal(new[] { "save a.dwg", "erased 42" }, calls);
        }

        [Fact]
        public void ObjectEventsReachHandlers()
        {
            IAcadObjectEvents_Event events = Provider<IAcadObjectEvents_Event>();
            AcadObject received = null;
            // acad itself is raised as the object, so Assert.Same checks that the handler gets
            // that very instance.
            events.add_Modified(Object => received = Object);

            acad.Raise<IAcadObjectEvents>(sink => sink.Modified(acad));

            Assert.Same(acad, received);
        }

        /// <summary>
        /// Two handlers on one event both run, removing one leaves the other; removing the last one
        /// releases the connection point and a new subscription looks it up again; Dispose unadvises
        /// every sink left.
        /// </summary>
        private void HandlersComeAndGo<TSink>(object provider, Action<Action> add, Action<Action> remove, Action addOther, Action<TSink> raise)
        {
            // Trace: both handlers run ("first", "second"), then after first is removed only
            // "second" runs, giving three entries.
            Action first = () => calls.Add("first"), second = () => calls.Add("second");
            add(first);
            add(second);
            acad.Raise(raise);
            remove(first);
            acad.Raise(raise);
            Assert.Equal(new[] { "first", "second", "second" }, calls);

            remove(second);
            // Removing the last handler must leave no sink advised on this interface.
            Assert.Empty(acad.Sinks<TSink>());
            add(first);
            acad.Raise(raise);
            // One lookup comes from the first add and one from the add after the connection point
            // was released.
            Assert.Equal(2, acad.Lookups);
            // Index 3 is the entry from the raise after first was added again.
            Assert.Equal("first", calls[3]);

            // Adds another subscription, so Dispose has more than one handler to drop before the
            // final Sinks check.
            addOther();
            ((IDisposable)provider).Dispose();
            Assert.Empty(acad.Sinks<TSink>());
        }

        [Fact]
        public void ApplicationHandlersComeAndGo()
        {
            _DAcadApplicationEvents_Event events = Provider<_DAcadApplicationEvents_Event>();
            // Maps each Action to the delegate built for it, so remove passes the same delegate
            // instance that add registered.
            Dictionary<Action, _DAcadApplicationEvents_EndSaveEventHandler> handlers = new Dictionary<Action, _DAcadApplicationEvents_EndSaveEventHandler>();
            HandlersComeAndGo<_DAcadApplicationEvents>(events,
                a => events.add_EndSave(handlers[a] = FileName => a()),
                a => events.remove_EndSave(handlers[a]),
                () => events.add_BeginCommand(CommandName => { }),
                sink => sink.EndSave("a.dwg"));
        }

        [Fact]
        public void DocumentHandlersComeAndGo()
        {
            _DAcadDocumentEvents_Event events = Provider<_DAcadDocumentEvents_Event>();
            Dictionary<Action, _DAcadDocumentEvents_EndSaveEventHandler> handlers = new Dictionary<Action, _DAcadDocumentEvents_EndSaveEventHandler>();
            HandlersComeAndGo<_DAcadDocumentEvents>(events,
                a => events.EndSave += handlers[a] = FileName => a(),
                a => events.EndSave -= handlers[a],
                () => events.BeginClose += () => { },
                sink => sink.EndSave("a.dwg"));
        }

        [Fact]
        public void ObjectHandlersComeAndGo()
        {
            IAcadObjectEvents_Event events = Provider<IAcadObjectEvents_Event>();
            Dictionary<Action, IAcadObjectEvents_ModifiedEventHandler> handlers = new Dictionary<Action, IAcadObjectEvents_ModifiedEventHandler>();
            // The extra subscription here is a second Modified handler.
            HandlersComeAndGo<IAcadObjectEvents>(events,
                a => events.add_Modified(handlers[a] = Object => a()),
                a => events.remove_Modified(handlers[a]),
                () => events.add_Modified(Object => { }),
                sink => sink.Modified(acad));
        }
    }
}
