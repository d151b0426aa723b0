/*
 * Turns .NET add and remove calls for the application events into COM connection-point
 * subscriptions on one event source. The constructor keeps the source as a connection point
 * container. The first add looks up the event connection point, and every add advises a new sink
 * helper that holds one handler and its cookie in a shared list. A remove unadvises the first
 * helper whose delegate for that event equals the handler, and releases the connection point when
 * that helper was the last one. Dispose and the finalizer unadvise whatever remains, and one lock
 * on the instance serializes all of it.
 */
namespace AutoCAD {
    
    
    internal sealed partial class _DAcadApplicationEvents_EventProvider : AutoCAD._DAcadApplicationEvents_Event, System.IDisposable {
        
        /// <summary>
        /// The event source given to the constructor. It is queried only in Init, each time the
        /// connection point has to be looked up again.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Holds one sink helper per successful add, across all events, in the order they were
        /// added. It is null until the first Init and becomes null again after the last helper is
        /// removed or the finalizer runs, which is why every remove checks it for null first.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Null means not connected. Every add tests this field to decide whether to run Init, and
        /// teardown sets it back to null together with the helper list, so the two fields are
        /// created and cleared as a pair.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Connects lazily and is only called under the lock, from an add that finds no connection
        /// point. It asks the container for the connection point of the event interface and then
        /// starts an empty helper list. If FindConnectionPoint throws, neither field is assigned
        /// and the exception leaves the calling add.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tempConnectionPoint = null;
            // The event interface ID, built from 16 raw bytes in the layout the Guid byte-array
            // constructor expects; it selects which of the container's connection points is
            // returned.
            System.Guid IID__DAcadApplicationEvents = new System.Guid(new byte[] {
                        34,
                        188,
                        126,
                        64,
                        40,
                        64,
                        169,
                        73,
                        141,
                        87,
                        125,
                        233,
                        222,
                        152,
                        76,
                        30});
            // The ID is passed by ref because the COM signature takes a pointer to it, and the
            // connection point comes back through the out parameter rather than as a return value.
            m_ConnectionPointContainer.FindConnectionPoint(ref IID__DAcadApplicationEvents, out tempConnectionPoint);
            m_ConnectionPoint = tempConnectionPoint;
            // The list is always null when Init runs, because the two fields are only ever cleared
            // together, so no helpers are lost by this assignment.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Subscribes one handler. Under the instance lock it connects on first use, creates a sink
        /// helper, advises it on the connection point and keeps it in the shared list. Each call
        /// makes its own helper and its own advise, so adding the same handler twice delivers the
        /// event to it twice and needs two removes.
        /// </summary>
        public void add_SysVarChanged(AutoCAD._DAcadApplicationEvents_SysVarChangedEventHandler handler) {
            // Enter comes before the try, so the finally calls Exit only once the lock is actually
            // held. The finalizer takes the same lock.
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                // Advise registers the helper with the event source and returns the cookie for
                // this one connection. If it throws, the helper never reaches the list and the
                // finally still releases the lock.
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                // The cookie is stored on the helper because remove and the finalizer pass it to
                // Unadvise; without it, this connection could not be ended.
                aEventSinkHelper.m_dwCookie = aCookie;
                // Only this event's delegate field is set. The helper's fields for the other
                // events stay null, so removes for other events never match it.
                aEventSinkHelper.m_SysVarChangedDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes one handler. It scans the shared list for the first helper whose
        /// SysVarChanged delegate equals the handler, drops that helper from the list and unadvises
        /// its cookie. If it was the only helper left, the connection point is also released. A
        /// handler that was never added, or a call made before any add, changes nothing.
        /// </summary>
        public void remove_SysVarChanged(AutoCAD._DAcadApplicationEvents_SysVarChangedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // Null means there is no connection, either because nothing was ever added or
                // because the last helper was already removed.
                if ((m_aEventSinkHelpers != null)) {
                    // The count is taken before RemoveAt, so a lastElement of 1 below means the
                    // list held only the matched helper. For example, with three helpers and a
                    // match at index 1, the list shrinks to two and the connection point stays.
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    // An empty but non-null list skips the loop. Such a list remains when Advise
                    // throws right after Init.
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            // Delegate equality compares target and method, so a new delegate made
                            // from the same method on the same object still matches. The null test
                            // skips helpers that belong to other events.
                            if (((aEventSinkHelper.m_SysVarChangedDelegate != null) 
                                        && aEventSinkHelper.m_SysVarChangedDelegate.Equals(handler))) {
                                // Because the helper is removed before Unadvise, an exception from
                                // Unadvise finds it already gone from the list, and the exception
                                // passes out through the finally.
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                // The list counts helpers of every event, so the connection point
                                // is released only when the last subscription of any kind goes,
                                // not when this event's last one goes.
                                if ((lastElement == 1)) {
                                    // Releasing the connection point and nulling both fields
                                    // returns the provider to its unconnected state, so the next
                                    // add of any event runs Init again.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                // Stopping at the first match removes exactly one subscription per
                                // call, and it keeps the loop from indexing the shrunken list with
                                // the stale count.
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Follows the same subscription steps as SysVarChanged but stores the handler in the
        /// NewDrawing field. Its helper joins the same shared list, so it also keeps the connection
        /// point alive for every other event.
        /// </summary>
        public void add_NewDrawing(AutoCAD._DAcadApplicationEvents_NewDrawingEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // Testing the connection point alone is enough: Init is the only place that sets
                // it, and Init sets the list in the same call.
                if (m_ConnectionPoint == null) {
                    Init();
                }
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                aEventSinkHelper.m_dwCookie = aCookie;
                aEventSinkHelper.m_NewDrawingDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Matches on the NewDrawing field only. For example, with one SysVarChanged helper and one
        /// NewDrawing helper, lastElement is 2, so the NewDrawing helper is removed and unadvised
        /// while the connection point stays for the other.
        /// </summary>
        public void remove_NewDrawing(AutoCAD._DAcadApplicationEvents_NewDrawingEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            if (((aEventSinkHelper.m_NewDrawingDelegate != null) 
                                        && aEventSinkHelper.m_NewDrawingDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                if ((lastElement == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// A null handler is accepted and stored as the delegate. The matching remove requires a
        /// non-null delegate, so that helper stays advised until Dispose or the finalizer unadvises
        /// it.
        /// </summary>
        public void add_AppActivate(AutoCAD._DAcadApplicationEvents_AppActivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                // Each call gets a fresh helper. Helpers are never shared between handlers or
                // events, which is what lets remove identify a subscription by a single delegate
                // field.
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                aEventSinkHelper.m_dwCookie = aCookie;
                aEventSinkHelper.m_AppActivateDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// If the handler is not found, the loop runs to lastElement and returns with the list and
        /// the connection unchanged.
        /// </summary>
        public void remove_AppActivate(AutoCAD._DAcadApplicationEvents_AppActivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            if (((aEventSinkHelper.m_AppActivateDelegate != null) 
                                        && aEventSinkHelper.m_AppActivateDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                // This branch is reached only when the matched helper was the one
                                // remaining helper, so after RemoveAt the list is empty and can be
                                // dropped.
                                if ((lastElement == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The lazy Init runs only while m_ConnectionPoint is null. After a remove has released the
        /// connection, this add looks the connection point up again and starts a new list.
        /// </summary>
        public void add_AppDeactivate(AutoCAD._DAcadApplicationEvents_AppDeactivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                aEventSinkHelper.m_dwCookie = aCookie;
                aEventSinkHelper.m_AppDeactivateDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// A worked case: the list holds one helper, for AppDeactivate. lastElement is 1 and the
        /// match is at index 0, so the list becomes empty and the cookie is unadvised. The
        /// connection point is then released and both fields become null.
        /// </summary>
        public void remove_AppDeactivate(AutoCAD._DAcadApplicationEvents_AppDeactivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            if (((aEventSinkHelper.m_AppDeactivateDelegate != null) 
                                        && aEventSinkHelper.m_AppDeactivateDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                if ((lastElement == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// If Init succeeds but Advise throws, the connection point and an empty list stay in
        /// place, and the exception leaves this method after the lock is released. A later add
        /// reuses them without calling Init.
        /// </summary>
        public void add_WindowMovedOrResized(AutoCAD._DAcadApplicationEvents_WindowMovedOrResizedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                aEventSinkHelper.m_dwCookie = aCookie;
                aEventSinkHelper.m_WindowMovedOrResizedDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Helpers are searched from index 0. When one handler was added twice, the earlier
        /// subscription is removed first and the later one keeps delivering the event.
        /// </summary>
        public void remove_WindowMovedOrResized(AutoCAD._DAcadApplicationEvents_WindowMovedOrResizedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            if (((aEventSinkHelper.m_WindowMovedOrResizedDelegate != null) 
                                        && aEventSinkHelper.m_WindowMovedOrResizedDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                if ((lastElement == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The lock is held across Init, Advise and the list update. A concurrent remove or
        /// finalizer therefore cannot see a connection point without its list, or a helper that is
        /// advised but not yet stored.
        /// </summary>
        public void add_BeginModal(AutoCAD._DAcadApplicationEvents_BeginModalEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                aEventSinkHelper.m_dwCookie = aCookie;
                aEventSinkHelper.m_BeginModalDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Only the BeginModal delegate is compared. The same delegate object added for EndModal
        /// lives in a different field of a different helper and is not touched here.
        /// </summary>
        public void remove_BeginModal(AutoCAD._DAcadApplicationEvents_BeginModalEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            if (((aEventSinkHelper.m_BeginModalDelegate != null) 
                                        && aEventSinkHelper.m_BeginModalDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                if ((lastElement == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Every add differs only in which delegate field of the new helper receives the handler.
        /// The connection point, the list and the lock are shared by all of them.
        /// </summary>
        public void add_EndModal(AutoCAD._DAcadApplicationEvents_EndModalEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                aEventSinkHelper.m_dwCookie = aCookie;
                aEventSinkHelper.m_EndModalDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                // Releasing the lock in finally keeps a failed Init or Advise from leaving the
                // provider locked for later callers and for the finalizer.
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// This runs under the same lock as the adds, so the scan and the RemoveAt see a list that
        /// no other add or remove is changing at the same moment.
        /// </summary>
        public void remove_EndModal(AutoCAD._DAcadApplicationEvents_EndModalEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            if (((aEventSinkHelper.m_EndModalDelegate != null) 
                                        && aEventSinkHelper.m_EndModalDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                if ((lastElement == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The helper is appended only after a successful Advise, so the list order is the order in
        /// which subscriptions succeeded, across all events.
        /// </summary>
        public void add_BeginQuit(AutoCAD._DAcadApplicationEvents_BeginQuitEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                aEventSinkHelper.m_dwCookie = aCookie;
                aEventSinkHelper.m_BeginQuitDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// lastElement counts all helpers, not just BeginQuit ones. With two BeginQuit helpers and
        /// one other helper, removing one BeginQuit handler leaves two helpers and keeps the
        /// connection.
        /// </summary>
        public void remove_BeginQuit(AutoCAD._DAcadApplicationEvents_BeginQuitEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            if (((aEventSinkHelper.m_BeginQuitDelegate != null) 
                                        && aEventSinkHelper.m_BeginQuitDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                if ((lastElement == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Nothing here looks for an existing helper with the same handler, so each call produces a
        /// new advise and a distinct cookie.
        /// </summary>
        public void add_BeginFileDrop(AutoCAD._DAcadApplicationEvents_BeginFileDropEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                aEventSinkHelper.m_dwCookie = aCookie;
                aEventSinkHelper.m_BeginFileDropDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// If Unadvise throws, the finally still releases the instance lock, but for a last helper
        /// the release of the connection point and the nulling of both fields are skipped.
        /// </summary>
        public void remove_BeginFileDrop(AutoCAD._DAcadApplicationEvents_BeginFileDropEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            if (((aEventSinkHelper.m_BeginFileDropDelegate != null) 
                                        && aEventSinkHelper.m_BeginFileDropDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                if ((lastElement == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The lock object is the provider itself, so any other code that locks the same instance
        /// also blocks subscriptions to every event.
        /// </summary>
        public void add_ARXLoaded(AutoCAD._DAcadApplicationEvents_ARXLoadedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                aEventSinkHelper.m_dwCookie = aCookie;
                aEventSinkHelper.m_ARXLoadedDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Once the last helper is gone and m_aEventSinkHelpers is null, a further remove returns
        /// at the null check without touching the released connection point.
        /// </summary>
        public void remove_ARXLoaded(AutoCAD._DAcadApplicationEvents_ARXLoadedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            if (((aEventSinkHelper.m_ARXLoadedDelegate != null) 
                                        && aEventSinkHelper.m_ARXLoadedDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                if ((lastElement == 1)) {
                                    // This release, and the one in the finalizer, are where the
                                    // provider gives up the connection point it received from
                                    // FindConnectionPoint.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Init and Advise both call the event source while the lock is held, so a slow or blocking
        /// source delays every other add and remove on this provider until they return.
        /// </summary>
        public void add_ARXUnloaded(AutoCAD._DAcadApplicationEvents_ARXUnloadedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                aEventSinkHelper.m_dwCookie = aCookie;
                aEventSinkHelper.m_ARXUnloadedDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// For example, with helpers at indexes 0 to 3 and the ARXUnloaded match at index 2,
        /// RemoveAt shifts the old index 3 down to 2 and the loop breaks. lastElement is 4, so the
        /// connection is kept.
        /// </summary>
        public void remove_ARXUnloaded(AutoCAD._DAcadApplicationEvents_ARXUnloadedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            if (((aEventSinkHelper.m_ARXUnloadedDelegate != null) 
                                        && aEventSinkHelper.m_ARXUnloadedDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                if ((lastElement == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// A helper joins the list only after it has its cookie and delegate, so the finalizer
        /// finds a cookie to pass to Unadvise for every listed helper.
        /// </summary>
        public void add_BeginPlot(AutoCAD._DAcadApplicationEvents_BeginPlotEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                aEventSinkHelper.m_dwCookie = aCookie;
                aEventSinkHelper.m_BeginPlotDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The stored delegate's Equals is called with the handler argument, so passing null never
        /// matches and leaves the list as it is.
        /// </summary>
        public void remove_BeginPlot(AutoCAD._DAcadApplicationEvents_BeginPlotEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            if (((aEventSinkHelper.m_BeginPlotDelegate != null) 
                                        && aEventSinkHelper.m_BeginPlotDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                if ((lastElement == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// On the first subscription after construction, this call looks up the connection point
        /// and creates the list before advising. Later calls go straight to Advise.
        /// </summary>
        public void add_EndPlot(AutoCAD._DAcadApplicationEvents_EndPlotEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                aEventSinkHelper.m_dwCookie = aCookie;
                aEventSinkHelper.m_EndPlotDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Because of the early break, the search costs as many steps as the position of the first
        /// match, not the length of the whole list.
        /// </summary>
        public void remove_EndPlot(AutoCAD._DAcadApplicationEvents_EndPlotEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            if (((aEventSinkHelper.m_EndPlotDelegate != null) 
                                        && aEventSinkHelper.m_EndPlotDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                if ((lastElement == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribing one handler to both BeginSave and EndSave uses two helpers and two cookies.
        /// Each must be removed through its own event's remove.
        /// </summary>
        public void add_BeginSave(AutoCAD._DAcadApplicationEvents_BeginSaveEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                aEventSinkHelper.m_dwCookie = aCookie;
                aEventSinkHelper.m_BeginSaveDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// If the matched helper was the only one, the released connection point is not reused.
        /// Subscribing to any event afterwards goes through Init and a fresh FindConnectionPoint.
        /// </summary>
        public void remove_BeginSave(AutoCAD._DAcadApplicationEvents_BeginSaveEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            if (((aEventSinkHelper.m_BeginSaveDelegate != null) 
                                        && aEventSinkHelper.m_BeginSaveDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                if ((lastElement == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// A failure inside Init leaves m_ConnectionPoint null, so the next add of any event tries
        /// Init again rather than using a partly built state.
        /// </summary>
        public void add_EndSave(AutoCAD._DAcadApplicationEvents_EndSaveEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                aEventSinkHelper.m_dwCookie = aCookie;
                aEventSinkHelper.m_EndSaveDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Uses the same sequence as every other remove: find the first match, remove it, unadvise
        /// it, and release the connection if it was the last helper. Only the EndSave field is
        /// tested.
        /// </summary>
        public void remove_EndSave(AutoCAD._DAcadApplicationEvents_EndSaveEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            if (((aEventSinkHelper.m_EndSaveDelegate != null) 
                                        && aEventSinkHelper.m_EndSaveDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                if ((lastElement == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The list stores helpers as plain objects, so every reader casts them back to the sink
        /// helper type. Any other kind of object in the list would throw at that cast.
        /// </summary>
        public void add_BeginOpen(AutoCAD._DAcadApplicationEvents_BeginOpenEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                aEventSinkHelper.m_dwCookie = aCookie;
                aEventSinkHelper.m_BeginOpenDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// With one BeginOpen helper and one EndOpen helper, removing the BeginOpen handler sees a
        /// lastElement of 2, removes that helper wherever it sits, and leaves the connection for
        /// EndOpen.
        /// </summary>
        public void remove_BeginOpen(AutoCAD._DAcadApplicationEvents_BeginOpenEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            if (((aEventSinkHelper.m_BeginOpenDelegate != null) 
                                        && aEventSinkHelper.m_BeginOpenDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                if ((lastElement == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The provider keeps a strong reference to the handler through its helper in the list. The
        /// handler's target therefore stays reachable until the handler is removed or the provider
        /// is torn down.
        /// </summary>
        public void add_EndOpen(AutoCAD._DAcadApplicationEvents_EndOpenEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                aEventSinkHelper.m_dwCookie = aCookie;
                aEventSinkHelper.m_EndOpenDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unadvise uses the cookie saved by the add that created this helper. That ends exactly
        /// one connection and leaves the other helpers' connections in place.
        /// </summary>
        public void remove_EndOpen(AutoCAD._DAcadApplicationEvents_EndOpenEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            if (((aEventSinkHelper.m_EndOpenDelegate != null) 
                                        && aEventSinkHelper.m_EndOpenDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                if ((lastElement == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Because each handler gets its own advise, the source calls one helper per subscription:
        /// ten BeginCommand handlers mean ten connections and ten cookies in the list.
        /// </summary>
        public void add_BeginCommand(AutoCAD._DAcadApplicationEvents_BeginCommandEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                aEventSinkHelper.m_dwCookie = aCookie;
                aEventSinkHelper.m_BeginCommandDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Called with a handler that was added only for a different event, this finds no
        /// BeginCommand match and leaves every subscription in place.
        /// </summary>
        public void remove_BeginCommand(AutoCAD._DAcadApplicationEvents_BeginCommandEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            if (((aEventSinkHelper.m_BeginCommandDelegate != null) 
                                        && aEventSinkHelper.m_BeginCommandDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                if ((lastElement == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The shared list is a non-generic ArrayList, so Add takes the helper as an object and its
        /// type is restored by a cast when it is read back.
        /// </summary>
        public void add_EndCommand(AutoCAD._DAcadApplicationEvents_EndCommandEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                aEventSinkHelper.m_dwCookie = aCookie;
                aEventSinkHelper.m_EndCommandDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// When the count was 1, ReleaseComObject drops this provider's reference to the connection
        /// point before the field is nulled. No later call can then reach the released object
        /// through this field.
        /// </summary>
        public void remove_EndCommand(AutoCAD._DAcadApplicationEvents_EndCommandEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            if (((aEventSinkHelper.m_EndCommandDelegate != null) 
                                        && aEventSinkHelper.m_EndCommandDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                if ((lastElement == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The lock is taken before the null test on m_ConnectionPoint, so two threads adding at
        /// once cannot both run Init and end up with two lists.
        /// </summary>
        public void add_BeginLisp(AutoCAD._DAcadApplicationEvents_BeginLispEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                aEventSinkHelper.m_dwCookie = aCookie;
                aEventSinkHelper.m_BeginLispDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Returns quietly in each case that changes nothing: a null list, an empty list, or no
        /// matching BeginLisp delegate.
        /// </summary>
        public void remove_BeginLisp(AutoCAD._DAcadApplicationEvents_BeginLispEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            if (((aEventSinkHelper.m_BeginLispDelegate != null) 
                                        && aEventSinkHelper.m_BeginLispDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                if ((lastElement == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The helper carries both the cookie and the delegate, so the provider needs no separate
        /// map from handlers to cookies; the list of helpers is all the bookkeeping there is.
        /// </summary>
        public void add_EndLisp(AutoCAD._DAcadApplicationEvents_EndLispEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                aEventSinkHelper.m_dwCookie = aCookie;
                aEventSinkHelper.m_EndLispDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// For example, adding EndLisp twice with the same handler gives helpers at indexes 0 and
        /// 1. The first remove takes index 0 and unadvises its cookie, and the handler still
        /// receives the event once, through index 1.
        /// </summary>
        public void remove_EndLisp(AutoCAD._DAcadApplicationEvents_EndLispEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            if (((aEventSinkHelper.m_EndLispDelegate != null) 
                                        && aEventSinkHelper.m_EndLispDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                if ((lastElement == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// In this class, only the matching remove, Dispose or the finalizer unadvises a
        /// subscription made here.
        /// </summary>
        public void add_LispCancelled(AutoCAD._DAcadApplicationEvents_LispCancelledEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                aEventSinkHelper.m_dwCookie = aCookie;
                aEventSinkHelper.m_LispCancelledDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Only the first equal delegate is removed, so a caller that added a handler n times must
        /// call this n times to stop every delivery.
        /// </summary>
        public void remove_LispCancelled(AutoCAD._DAcadApplicationEvents_LispCancelledEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            if (((aEventSinkHelper.m_LispCancelledDelegate != null) 
                                        && aEventSinkHelper.m_LispCancelledDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                if ((lastElement == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Like every add here, it reports nothing about success. A failed connect or advise shows
        /// up only as the exception thrown through this method.
        /// </summary>
        public void add_WindowChanged(AutoCAD._DAcadApplicationEvents_WindowChangedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = new AutoCAD._DAcadApplicationEvents_SinkHelper();
                int aCookie = 0;
                m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);
                aEventSinkHelper.m_dwCookie = aCookie;
                aEventSinkHelper.m_WindowChangedDelegate = handler;
                m_aEventSinkHelpers.Add(aEventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// When the matched helper was the last one, this has the same effect as the finalizer: the
        /// connection point is released and both fields are nulled, so the next add reconnects.
        /// </summary>
        public void remove_WindowChanged(AutoCAD._DAcadApplicationEvents_WindowChangedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int lastElement = m_aEventSinkHelpers.Count;
                    int matchedElement = 0;
                    if ((0 < lastElement)) {
                        for (
                        ; (matchedElement < lastElement); 
                        matchedElement = (matchedElement + 1)) {
                            AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                            if (((aEventSinkHelper.m_WindowChangedDelegate != null) 
                                        && aEventSinkHelper.m_WindowChangedDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(matchedElement);
                                m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                                if ((lastElement == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Stores the event source cast to a connection point container. The cast throws
        /// InvalidCastException if the object does not support that interface, and a null argument
        /// is stored as null. No connection is made here; it is made on the first add.
        /// </summary>
        public _DAcadApplicationEvents_EventProvider(object theContainerAsObject) {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(theContainerAsObject));
        }
        
        /// <summary>
        /// A C# destructor is the non-public Finalize method, so this reflection call runs the
        /// teardown below on the caller's thread, under the same lock. SuppressFinalize then keeps
        /// the garbage collector from running it again. A repeat would do nothing anyway, because
        /// teardown nulls m_ConnectionPoint.
        /// </summary>
        public void Dispose() {
            typeof(_DAcadApplicationEvents_EventProvider).GetMethod("Finalize", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
        
        /// <summary>
        /// Tears down every remaining subscription. Under the lock it unadvises each helper's
        /// cookie, releases the connection point and nulls both fields. When no connection point is
        /// held, it does nothing.
        /// </summary>
        ~_DAcadApplicationEvents_EventProvider() {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint != null)) {
                    // m_aEventSinkHelpers is non-null whenever m_ConnectionPoint is, because Init
                    // sets both and teardown clears both, so this Count needs no null check of its
                    // own.
                    int lastElement = m_aEventSinkHelpers.Count;
                    for (int matchedElement = 0; (matchedElement < lastElement); matchedElement = (matchedElement + 1)) {
                        AutoCAD._DAcadApplicationEvents_SinkHelper aEventSinkHelper = ((AutoCAD._DAcadApplicationEvents_SinkHelper)(m_aEventSinkHelpers[matchedElement]));
                        // Helpers stay in the list during this loop. The list is dropped as a
                        // whole when the field is nulled afterwards.
                        m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
                    }
                    // If any Unadvise above threw, this release and the nulling are skipped, and
                    // control passes to the catch, which discards the exception.
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
            catch (System.Exception) {
            }
            finally {
                // Exit runs even after the catch has swallowed an exception, so the lock taken on
                // entry is released.
                System.Threading.Monitor.Exit(this);
            }
        }
    }
}
