/*
 * Connects .NET events to a COM connection point for one document event source. Each handler added
 * to any event gets its own sink helper object, which is advised separately on one shared
 * connection point and kept in one shared list. The connection point is looked up lazily through
 * Init on the first add. It is released again when the only remaining helper is removed, or when
 * Dispose or the destructor runs, and the next add then looks it up afresh. Every add, remove and
 * cleanup path locks on the instance, so the list, the connection point and the helpers' cookies
 * change together. A remove unadvises only the first helper whose delegate for that event equals
 * the handler.
 */
using System.Collections;
using System.Reflection;
using System.Runtime.InteropServices.ComTypes;
namespace AutoCAD
{
    internal sealed partial class _DAcadDocumentEvents_EventProvider : _DAcadDocumentEvents_Event, System.IDisposable
    {
        /// <summary>
        /// Only stores the container, cast to IConnectionPointContainer; an object that does not
        /// implement it makes the cast throw InvalidCastException here. No connection point is
        /// looked up until the first handler is added.
        /// </summary>
        public _DAcadDocumentEvents_EventProvider(object container)
        {
            m_ConnectionPointContainer = (IConnectionPointContainer)container;
        }

        /// <summary>
        /// Runs the destructor body on demand. It fetches the body through reflection as the
        /// non-public instance method Finalize, which is how a C# destructor appears, and invokes
        /// it with no arguments, so Dispose unadvises and releases exactly as collection would.
        /// </summary>
        public void Dispose()
        {
            typeof(_DAcadDocumentEvents_EventProvider).GetMethod("Finalize", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(this, null);
            // Keeps the garbage collector from running the destructor again for this instance. A
            // second Dispose is harmless: the destructor body finds m_ConnectionPoint null and
            // returns at once.
            System.GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Unadvises every helper still advised, for any event, and releases the connection point.
        /// A failure here is swallowed, because the finalizer thread must not throw.
        /// </summary>
        ~_DAcadDocumentEvents_EventProvider()
        {
            // Takes the same lock as every add and remove accessor, so cleanup cannot interleave
            // with a handler being advised or unadvised on another thread.
            lock (this)
            {
                try
                {
                    // A null connection point means Init never ran or the last handler was already
                    // removed; the helper list is null in that state too, so there is nothing to
                    // unadvise.
                    if (m_ConnectionPoint == null)
                        return;

                    // Each helper was advised with its own cookie, so each needs its own Unadvise,
                    // whichever event it serves. If one Unadvise throws, the remaining helpers are
                    // skipped and both fields keep their values.
                    foreach (_DAcadDocumentEvents_SinkHelper helper in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                    // Both fields are nulled together after the release, so the next add sees a
                    // null connection point and calls Init again.
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
                catch (System.Exception)
                {
                }
            }
        }

        /// <summary>
        /// Looks up the connection point for one fixed outgoing interface ID on the container and
        /// starts an empty helper list. Callers run it under the lock, and only when
        /// m_ConnectionPoint is null.
        /// </summary>
        private void Init()
        {
            IConnectionPoint pConnectionPoint = null;

            // The interface ID is passed by reference because the ComTypes FindConnectionPoint
            // signature takes it that way.
            System.Guid _GUID = new System.Guid(0x034CEC0A, 0xDC29, 0x4BD9, 0xB1, 0x42, 0x78, 0x22, 0xA1, 0xD2, 0x6B, 0x0F);

            // A failing HRESULT from the container surfaces as an exception. It propagates out of
            // the calling add accessor before either field is assigned, so m_ConnectionPoint stays
            // null and the next add retries the lookup.
            m_ConnectionPointContainer.FindConnectionPoint(ref _GUID, out pConnectionPoint);

            m_ConnectionPoint = pConnectionPoint;

            // The list is created fresh on each Init, so helpers from before a release are never
            // carried over to the new connection point.
            m_aEventSinkHelpers = new ArrayList();
        }
        /// <summary>
        /// Every event below follows this same pattern and differs only in which delegate field of
        /// the sink helper it sets and matches.
        /// </summary>
        public event _DAcadDocumentEvents_BeginSaveEventHandler BeginSave
        {
            // Adding a handler always creates and advises a new helper, even when the same
            // delegate is already registered. Adding it twice therefore yields two helpers, two
            // cookies and two list entries.
            add
            {
                lock (this) 
                {
                    // The lazy lookup happens inside the lock, so two threads adding their first
                    // handlers at once cannot both run Init.
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    // Advise fills the helper's cookie through the out parameter, and Unadvise
                    // needs that cookie later. Advise runs before the helper is put in the list,
                    // so if it throws, the list is left unchanged.
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    // Only this event's delegate is set on the new helper; no other delegate field
                    // is assigned here, which is how the remove accessors of other events can skip
                    // it.
                    helper.m_BeginSaveDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            // Removing a handler that was never added, or removing when no helpers exist, changes
            // nothing and raises no error.
            remove
            {
                lock(this)
                {
                    // A null list means no connection point is held: either no handler was ever
                    // added, or the last one was removed, or Dispose ran.
                    if (m_aEventSinkHelpers == null)
                        return;

                    // count is read before any removal, so inside the loop it still holds the
                    // list's size on entry; the test below uses it to decide whether the removed
                    // helper was the only one.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Helpers registered for other events have a null BeginSave delegate and
                        // are skipped. Delegate.Equals compares target and method, so a new
                        // delegate built from the same instance method still matches.
                        if (null == helper.m_BeginSaveDelegate || (!(helper.m_BeginSaveDelegate.Equals(value))))
                            continue;

                        // The helper leaves the list before Unadvise is called. If Unadvise then
                        // throws, the helper is already out of the list and the connection point
                        // is kept.
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        // Example: with one BeginSave helper and one EndSave helper, count is 2,
                        // so removing the BeginSave one stops here and keeps the connection point
                        // for EndSave. With a single helper, count is 1 and execution falls
                        // through to the release.
                        if (count > 1)
                            break;

                        // Release path: the only helper has just been unadvised, so the connection
                        // point is released and both fields are nulled. This puts the instance
                        // back in the state it had before the first add.
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        // Only the first match, the one with the lowest index, is removed; a
                        // handler added twice needs two removals.
                        break;
                    }
                }
            }
        }
        /// <summary>
        /// Shares the list and connection point with BeginSave. A delegate added to both events
        /// becomes two helpers, and removing it from EndSave leaves the BeginSave helper advised.
        /// </summary>
        public event _DAcadDocumentEvents_EndSaveEventHandler EndSave
        {
            add
            {
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_EndSaveDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // A helper whose EndSave delegate is null, including one added here with a
                        // null handler, is never matched. Removal cannot reach it; only Dispose or
                        // the destructor unadvises such a helper.
                        if (null == helper.m_EndSaveDelegate || (!(helper.m_EndSaveDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        /// <summary>
        /// Trace with helpers [BeginSave h0, BeginCommand h1, BeginCommand h2], where h1 and h2
        /// hold the same delegate: removing it sees count 3, skips index 0, removes index 1 and
        /// breaks. That leaves h2 advised at the new index 1.
        /// </summary>
        public event _DAcadDocumentEvents_BeginCommandEventHandler BeginCommand
        {
            add
            {
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_BeginCommandDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (null == helper.m_BeginCommandDelegate || (!(helper.m_BeginCommandDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_EndCommandEventHandler EndCommand
        {
            add
            {
                lock (this) 
                {
                    // Init is skipped whenever a connection point is held, so every helper advised
                    // between two releases goes to the same connection point object.
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_EndCommandDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (null == helper.m_EndCommandDelegate || (!(helper.m_EndCommandDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        // Unadvise uses the cookie this helper received from Advise, so only this
                        // helper's subscription ends and the others keep theirs.
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_BeginLispEventHandler BeginLisp
        {
            add
            {
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    // The helper object itself is handed to Advise as the sink, so each registered
                    // handler is a distinct advised sink on the connection point.
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_BeginLispDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (null == helper.m_BeginLispDelegate || (!(helper.m_BeginLispDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        // count > 1 is judged over all helpers in the list, not only BeginLisp
                        // ones. A lone BeginLisp handler is released together with the connection
                        // point only if no handler of any other event is registered.
                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_EndLispEventHandler EndLisp
        {
            add
            {
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_EndLispDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    // A remove issued after Dispose lands here, because the destructor body nulls
                    // the list; the call returns without touching COM.
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (null == helper.m_EndLispDelegate || (!(helper.m_EndLispDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        // Every helper in the list was advised on the connection point currently
                        // held, because a release nulls the list together with it and Init starts
                        // a new list.
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_LispCancelledEventHandler LispCancelled
        {
            add
            {
                // The lock is on the instance itself, the same object every accessor and the
                // destructor lock on, so adds and removes across all events run one at a time.
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_LispCancelledDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // A handler added to LispCancelled and then removed from EndLisp is not
                        // found there, because each remove accessor reads only its own delegate
                        // field; the LispCancelled helper stays advised.
                        if (null == helper.m_LispCancelledDelegate || (!(helper.m_LispCancelledDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_SelectionChangedEventHandler SelectionChanged
        {
            add
            {
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_SelectionChangedDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    // Worked case: with a single SelectionChanged helper, count is 1, so the code
                    // does RemoveAt(0) and Unadvise, and the count > 1 test fails. The connection
                    // point is then released and becomes null, and a later add to any event calls
                    // Init again.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (null == helper.m_SelectionChangedDelegate || (!(helper.m_SelectionChangedDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_ActivateEventHandler Activate
        {
            add
            {
                lock (this) 
                {
                    // After a release, this null check is what brings the instance back into
                    // service: a fresh FindConnectionPoint call and a new empty list.
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_ActivateDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (null == helper.m_ActivateDelegate || (!(helper.m_ActivateDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        // Nulling the list as well keeps the two fields in step. Add tests the
                        // connection point and remove tests the list, and both must agree that
                        // nothing is held.
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_DeactivateEventHandler Deactivate
        {
            add
            {
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_DeactivateDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    // The loop bound stays at the original count, but the loop breaks right after
                    // its only RemoveAt, so the index never runs past the shortened list.
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (null == helper.m_DeactivateDelegate || (!(helper.m_DeactivateDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_BeginRightClickEventHandler BeginRightClick
        {
            add
            {
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    // A new helper is constructed for each add, never reused from the list, even
                    // when a helper for another event is already present.
                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_BeginRightClickDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (null == helper.m_BeginRightClickDelegate || (!(helper.m_BeginRightClickDelegate.Equals(value))))
                            continue;

                        // RemoveAt shifts later helpers down by one; because the loop does not
                        // continue afterward, the shift cannot make it skip or revisit an entry.
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_BeginShortcutMenuDefaultEventHandler BeginShortcutMenuDefault
        {
            add
            {
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_BeginShortcutMenuDefaultDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    // Example: with three helpers for three different events, count is 3. Removing
                    // the BeginShortcutMenuDefault one at index 2 takes it out and breaks because
                    // 3 > 1, leaving two helpers and the connection point in place.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (null == helper.m_BeginShortcutMenuDefaultDelegate || (!(helper.m_BeginShortcutMenuDefaultDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        if (count > 1)
                            break;

                        // ReleaseComObject is called only on these release paths and in the
                        // destructor body. In each, the field is nulled straight after, so the
                        // released wrapper is not used again by this class.
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_BeginShortcutMenuEditEventHandler BeginShortcutMenuEdit
        {
            add
            {
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    // If Advise throws, the exception leaves the accessor and the new helper is
                    // discarded. m_ConnectionPoint and the list stay as Init or earlier adds left
                    // them, so the handler is simply not registered.
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_BeginShortcutMenuEditDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (null == helper.m_BeginShortcutMenuEditDelegate || (!(helper.m_BeginShortcutMenuEditDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        // Falling through requires count to be exactly 1, since count is at least
                        // 1 whenever a match was found.
                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_BeginShortcutMenuCommandEventHandler BeginShortcutMenuCommand
        {
            add
            {
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_BeginShortcutMenuCommandDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Reading the BeginShortcutMenuCommand field of every helper limits the
                        // search to this event; helpers for other events fail the null test and
                        // are passed over.
                        if (null == helper.m_BeginShortcutMenuCommandDelegate || (!(helper.m_BeginShortcutMenuCommandDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_BeginShortcutMenuGripEventHandler BeginShortcutMenuGrip
        {
            add
            {
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_BeginShortcutMenuGripDelegate = value;
                    // The list is an untyped ArrayList, and only these add accessors put objects
                    // into it; each remove casts entries back to the sink helper type.
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (null == helper.m_BeginShortcutMenuGripDelegate || (!(helper.m_BeginShortcutMenuGripDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_BeginShortcutMenuOsnapEventHandler BeginShortcutMenuOsnap
        {
            add
            {
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    // Each registration costs one Advise call, so n handlers across any mix of
                    // events mean n cookies on the one connection point.
                    helper.m_BeginShortcutMenuOsnapDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (null == helper.m_BeginShortcutMenuOsnapDelegate || (!(helper.m_BeginShortcutMenuOsnapDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        // Worked trace: after adding one BeginShortcutMenuOsnap and one
                        // EndShortcutMenu handler, removing the Osnap one sees count 2 and keeps
                        // the connection point. Removing the EndShortcutMenu one afterward sees
                        // count 1 and releases it.
                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_EndShortcutMenuEventHandler EndShortcutMenu
        {
            add
            {
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_EndShortcutMenuDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    // The early return also covers a remove issued after the last handler of any
                    // event was removed, since that release nulled the list.
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (null == helper.m_EndShortcutMenuDelegate || (!(helper.m_EndShortcutMenuDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_BeginDoubleClickEventHandler BeginDoubleClick
        {
            add
            {
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    // The helper gets its cookie before it can be reached from the list, so every
                    // listed helper holds a cookie from a completed Advise.
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_BeginDoubleClickDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (null == helper.m_BeginDoubleClickDelegate || (!(helper.m_BeginDoubleClickDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        if (count > 1)
                            break;

                        // After this release, m_ConnectionPointContainer is still kept, so Init
                        // can look the connection point up again on the next add.
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_ObjectAddedEventHandler ObjectAdded
        {
            add
            {
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    // Object-level events go through the same single connection point and list as
                    // the document-level ones; only the helper field differs.
                    helper.m_ObjectAddedDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (null == helper.m_ObjectAddedDelegate || (!(helper.m_ObjectAddedDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_ObjectErasedEventHandler ObjectErased
        {
            add
            {
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_ObjectErasedDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // For multicast delegates, Equals compares whole invocation lists.
                        // Removing a combined delegate matches only a helper holding an equal
                        // combination, not one holding a single part of it.
                        if (null == helper.m_ObjectErasedDelegate || (!(helper.m_ObjectErasedDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_ObjectModifiedEventHandler ObjectModified
        {
            add
            {
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_ObjectModifiedDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (null == helper.m_ObjectModifiedDelegate || (!(helper.m_ObjectModifiedDelegate.Equals(value))))
                            continue;

                        // RemoveAt runs under the lock before Unadvise, so no other accessor can
                        // find this helper in the list once its unadvise has begun.
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_BeginPlotEventHandler BeginPlot
        {
            add
            {
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_BeginPlotDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Matching stops at the first equal delegate, so if the same plot handler
                        // was added three times, three removes are needed, each taking the lowest
                        // remaining index.
                        if (null == helper.m_BeginPlotDelegate || (!(helper.m_BeginPlotDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_EndPlotEventHandler EndPlot
        {
            add
            {
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_EndPlotDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (null == helper.m_EndPlotDelegate || (!(helper.m_EndPlotDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        // count covers helpers of all events and holds the size before this
                        // removal, so a value of 2 means exactly one helper remains after it.
                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_WindowMovedOrResizedEventHandler WindowMovedOrResized
        {
            add
            {
                lock (this) 
                {
                    // Init runs at most once per held connection point, because it is reached only
                    // while the field is null and it assigns the field before returning.
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_WindowMovedOrResizedDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (null == helper.m_WindowMovedOrResizedDelegate || (!(helper.m_WindowMovedOrResizedDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_LayoutSwitchedEventHandler LayoutSwitched
        {
            add
            {
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_LayoutSwitchedDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // A helper with no LayoutSwitched delegate, such as one added for
                        // WindowChanged, fails the null check and is passed over even when the
                        // value being removed is null.
                        if (null == helper.m_LayoutSwitchedDelegate || (!(helper.m_LayoutSwitchedDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_WindowChangedEventHandler WindowChanged
        {
            add
            {
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_WindowChangedDelegate = value;
                    // The helper is appended to the end of the list, so helpers stay in the order
                    // their handlers were added, and remove finds the oldest matching one first.
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (null == helper.m_WindowChangedDelegate || (!(helper.m_WindowChangedDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        if (count > 1)
                            break;

                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }
        public event _DAcadDocumentEvents_BeginCloseEventHandler BeginClose
        {
            add
            {
                lock (this) 
                {
                    if (m_ConnectionPoint == null)
                        Init();

                    _DAcadDocumentEvents_SinkHelper helper = new _DAcadDocumentEvents_SinkHelper();
                    m_ConnectionPoint.Advise(helper, out helper.m_dwCookie);
                    helper.m_BeginCloseDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock(this)
                {
                    if (m_aEventSinkHelpers == null)
                        return;

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; ++i)
                    {
                        _DAcadDocumentEvents_SinkHelper helper = (_DAcadDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (null == helper.m_BeginCloseDelegate || (!(helper.m_BeginCloseDelegate.Equals(value))))
                            continue;

                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                        if (count > 1)
                            break;

                        // Once the connection point is released here, Dispose or the destructor
                        // finds m_ConnectionPoint null and does nothing more for this instance
                        // until a new add calls Init.
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Set once in the constructor and never replaced; Init asks it for the connection point
        /// every time one is needed after a release.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one entry per registered handler across every event, each a sink helper with its
        /// cookie and a single event delegate. It is assigned in Init right after the connection
        /// point and nulled together with it.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// The one connection point all helpers are advised on. It is null before the first add and
        /// after each release, and that null is the condition add uses to call Init.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
    }
}
