/*
 * Routes COM connection-point callbacks to .NET delegates. Each sink class implements an event
 * interface, and each of its callbacks invokes the matching delegate field when that field is set.
 * The provider serves the Modified event: on the first add it looks up the container's connection
 * point, then for each handler it advises a fresh sink and keeps it in a list along with its
 * cookie. Removal unadvises one matching sink and releases the connection point once the list
 * empties; finalization or Dispose unadvises every sink left. Add, remove and cleanup all lock on
 * the provider instance.
 */
using System;
using System.Runtime.InteropServices;
using stdole;
namespace AutoCAD {
   
   


   /// <summary>
   ///SinkHelper to implement _DAcadApplicationEvents
   ///</summary> 
   [ClassInterface(ClassInterfaceType.None)]
   [TypeLibType(TypeLibTypeFlags.FHidden)]
   public sealed class _DAcadApplicationEvents_SinkHelper : _DAcadApplicationEvents
   {
      /// <summary>
      /// Each field holds the handler for the like-named callback below. A field left null turns
      /// that callback into a no-op, so a sink can be advised while handling only the events whose
      /// fields were set.
      /// </summary>
      public _DAcadApplicationEvents_SysVarChangedEventHandler m_SysVarChangedDelegate = null;
      public _DAcadApplicationEvents_NewDrawingEventHandler m_NewDrawingDelegate = null;
      public _DAcadApplicationEvents_AppActivateEventHandler m_AppActivateDelegate = null;
      public _DAcadApplicationEvents_AppDeactivateEventHandler m_AppDeactivateDelegate = null;
      public _DAcadApplicationEvents_WindowMovedOrResizedEventHandler m_WindowMovedOrResizedDelegate = null;
      public _DAcadApplicationEvents_BeginModalEventHandler m_BeginModalDelegate = null;
      public _DAcadApplicationEvents_EndModalEventHandler m_EndModalDelegate = null;
      public _DAcadApplicationEvents_BeginQuitEventHandler m_BeginQuitDelegate = null;
      public _DAcadApplicationEvents_BeginFileDropEventHandler m_BeginFileDropDelegate = null;
      public _DAcadApplicationEvents_ARXLoadedEventHandler m_ARXLoadedDelegate = null;
      public _DAcadApplicationEvents_ARXUnloadedEventHandler m_ARXUnloadedDelegate = null;
      public _DAcadApplicationEvents_BeginPlotEventHandler m_BeginPlotDelegate = null;
      public _DAcadApplicationEvents_EndPlotEventHandler m_EndPlotDelegate = null;
      public _DAcadApplicationEvents_BeginSaveEventHandler m_BeginSaveDelegate = null;
      public _DAcadApplicationEvents_EndSaveEventHandler m_EndSaveDelegate = null;
      public _DAcadApplicationEvents_BeginOpenEventHandler m_BeginOpenDelegate = null;
      public _DAcadApplicationEvents_EndOpenEventHandler m_EndOpenDelegate = null;
      public _DAcadApplicationEvents_BeginCommandEventHandler m_BeginCommandDelegate = null;
      public _DAcadApplicationEvents_EndCommandEventHandler m_EndCommandDelegate = null;
      public _DAcadApplicationEvents_BeginLispEventHandler m_BeginLispDelegate = null;
      public _DAcadApplicationEvents_EndLispEventHandler m_EndLispDelegate = null;
      public _DAcadApplicationEvents_LispCancelledEventHandler m_LispCancelledDelegate = null;
      public _DAcadApplicationEvents_WindowChangedEventHandler m_WindowChangedDelegate = null;
      /// <summary>
      /// Cookie returned by IConnectionPoint.Advise for this sink. It stays 0 until the advising
      /// code stores it, and Unadvise needs it to detach the sink.
      /// </summary>
      public int m_dwCookie = 0;
      
      /// <summary>
      /// Internal, so only code in this assembly can create sinks.
      /// </summary>
      internal _DAcadApplicationEvents_SinkHelper()
      {
      }

      /// <summary>
      /// Each callback follows one pattern: a null check, then a direct call. An event arriving for
      /// a sink without a handler returns silently. Exceptions thrown by the handler propagate back
      /// to the COM caller.
      /// </summary>
      public void SysVarChanged(string VarName, Object pVal) {
         if (m_SysVarChangedDelegate != null ) {
                           m_SysVarChangedDelegate(VarName, pVal);
                           return;
                        }
      }      
      
      public void NewDrawing() {
         if (m_NewDrawingDelegate != null ) {
                           m_NewDrawingDelegate();
                           return;
                        }
      }      
      
      public void AppActivate() {
         if (m_AppActivateDelegate != null ) {
                           m_AppActivateDelegate();
                           return;
                        }
      }      
      
      public void AppDeactivate() {
         if (m_AppDeactivateDelegate != null ) {
                           m_AppDeactivateDelegate();
                           return;
                        }
      }      
      
      public void WindowMovedOrResized(int window,  bool iconized) {
         if (m_WindowMovedOrResizedDelegate != null ) {
                           m_WindowMovedOrResizedDelegate(window , iconized);
                           return;
                        }
      }      
      
      public void BeginModal() {
         if (m_BeginModalDelegate != null ) {
                           m_BeginModalDelegate();
                           return;
                        }
      }      
      
      public void EndModal() {
         if (m_EndModalDelegate != null ) {
                           m_EndModalDelegate();
                           return;
                        }
      }      
      
      /// <summary>
      /// Cancel is passed by reference, so a handler that sets it sends the new value back to the
      /// COM caller. With no handler, Cancel goes back exactly as it was received.
      /// </summary>
      public void BeginQuit(ref  bool  Cancel) {
         if (m_BeginQuitDelegate != null ) {
                           m_BeginQuitDelegate(ref Cancel);
                           return;
                        }
      }      
      
      /// <summary>
      /// As with BeginQuit, the handler can change Cancel, and the change reaches the caller.
      /// </summary>
      public void BeginFileDrop(string FileName,ref  bool  Cancel) {
         if (m_BeginFileDropDelegate != null ) {
                           m_BeginFileDropDelegate(FileName,ref Cancel);
                           return;
                        }
      }      
      
      public void ARXLoaded(string FileName) {
         if (m_ARXLoadedDelegate != null ) {
                           m_ARXLoadedDelegate(FileName);
                           return;
                        }
      }      
      
      public void ARXUnloaded(string FileName) {
         if (m_ARXUnloadedDelegate != null ) {
                           m_ARXUnloadedDelegate(FileName);
                           return;
                        }
      }      
      
      public void BeginPlot(string FileName) {
         if (m_BeginPlotDelegate != null ) {
                           m_BeginPlotDelegate(FileName);
                           return;
                        }
      }      
      
      public void EndPlot(string FileName) {
         if (m_EndPlotDelegate != null ) {
                           m_EndPlotDelegate(FileName);
                           return;
                        }
      }      
      
      public void BeginSave(string FileName) {
         if (m_BeginSaveDelegate != null ) {
                           m_BeginSaveDelegate(FileName);
                           return;
                        }
      }      
      
      public void EndSave(string FileName) {
         if (m_EndSaveDelegate != null ) {
                           m_EndSaveDelegate(FileName);
                           return;
                        }
      }      
      
      /// <summary>
      /// FileName is by reference, so a handler can hand a different name back to the caller.
      /// </summary>
      public void BeginOpen(ref string FileName) {
         if (m_BeginOpenDelegate != null ) {
                           m_BeginOpenDelegate(ref FileName);
                           return;
                        }
      }      
      
      public void EndOpen(string FileName) {
         if (m_EndOpenDelegate != null ) {
                           m_EndOpenDelegate(FileName);
                           return;
                        }
      }      
      
      public void BeginCommand(string CommandName) {
         if (m_BeginCommandDelegate != null ) {
                           m_BeginCommandDelegate(CommandName);
                           return;
                        }
      }      
      
      public void EndCommand(string CommandName) {
         if (m_EndCommandDelegate != null ) {
                           m_EndCommandDelegate(CommandName);
                           return;
                        }
      }      
      
      public void BeginLisp(string Line) {
         if (m_BeginLispDelegate != null ) {
                           m_BeginLispDelegate(Line);
                           return;
                        }
      }      
      
      public void EndLisp() {
         if (m_EndLispDelegate != null ) {
                           m_EndLispDelegate();
                           return;
                        }
      }      
      
      public void LispCancelled() {
         if (m_LispCancelledDelegate != null ) {
                           m_LispCancelledDelegate();
                           return;
                        }
      }      
      
      public void WindowChanged(AcWindowState WindowState) {
         if (m_WindowChangedDelegate != null ) {
                           m_WindowChangedDelegate(WindowState);
                           return;
                        }
      }      
   }
   


   [ClassInterface(ClassInterfaceType.None)]
   [TypeLibType(TypeLibTypeFlags.FHidden)]
   public sealed class IAcadObjectEvents_SinkHelper : IAcadObjectEvents {
      /// <summary>
      /// Handler for Modified. The provider sets it right after advising and matches on it when
      /// removing.
      /// </summary>
      public IAcadObjectEvents_ModifiedEventHandler m_ModifiedDelegate = null;
      public int m_dwCookie = 0;
      
      internal IAcadObjectEvents_SinkHelper()
      {
      }

      /// <summary>
      /// Forwards the modified object unchanged; with no handler set, the call does nothing.
      /// </summary>
      public void Modified(AcadObject Object) {
         if (m_ModifiedDelegate != null ) {
                           m_ModifiedDelegate(Object);
                           return;
                        }
      }      
   }
   


   /// <summary>
   ///EventProvider to manage advise and unadvise of any interface derived from IDispatch
   ///</summary> 
   internal sealed partial class IAcadObjectEvents_EventProvider : IAcadObjectEvents_Event, IDisposable {
      /// <summary>
      /// The container is set once by the constructor. The connection point and the sink list are
      /// created together by Init and set back to null together when the last sink is removed or
      /// cleanup runs, so a null m_ConnectionPoint means nothing is advised.
      /// </summary>
      System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer = null;
      System.Collections.ArrayList m_aEventSinkHelpers = null;
      System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint = null;
      
      /// <summary>
      /// An object that does not implement IConnectionPointContainer fails this cast with
      /// InvalidCastException, before any event is added.
      /// </summary>
      public IAcadObjectEvents_EventProvider(object container) {
         m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)container;
      }
      
      public void Dispose() {
         // Runs the finalizer body at once through reflection, then suppresses finalization so the
         // cleanup does not run a second time on the finalizer thread.
         typeof(IAcadObjectEvents_EventProvider).GetMethod("Finalize", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).Invoke(this, null);
         System.GC.SuppressFinalize(this);
      }

      /// <summary>
      /// Unadvises every sink still advised and releases the connection point. A failure here is
      /// swallowed, because the finalizer thread must not throw.
      /// </summary>
      ~IAcadObjectEvents_EventProvider() {
         // Takes the same lock as add_Modified and remove_Modified, so cleanup cannot interleave
         // with a concurrent advise or unadvise.
         System.Threading.Monitor.Enter(this);
         try {
            if (m_ConnectionPoint != null) {
               // Every sink still in the list is advised, so each one is unadvised by its own
               // cookie before the connection point is released.
               int aLen = m_aEventSinkHelpers.Count;
               for(int ii=0; ii < aLen; ii++) {
                  IAcadObjectEvents_SinkHelper sinkHelper = (IAcadObjectEvents_SinkHelper)m_aEventSinkHelpers[ii];
                  m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
               }
               // Drops the runtime's reference to the connection point. Clearing both fields then
               // makes a later cleanup call skip this block.
               System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
               m_ConnectionPoint = null;
               m_aEventSinkHelpers = null;
            }
         } catch (Exception) {
         } finally {
            System.Threading.Monitor.Exit(this);
         }
      }

      private void Init() {
         System.Runtime.InteropServices.ComTypes.IConnectionPoint aCP = null;
         // The byte array is the GUID of the outgoing interface to look up on the container.
         Guid eventID = new Guid(new byte[] {233,158,141,132,7,142,153,70,148,36,184,205,122,97,175,9});
         // If the container has no such connection point, this call throws. The fields then stay
         // null and the exception leaves add_Modified.
         m_ConnectionPointContainer.FindConnectionPoint(ref eventID, out aCP);
         m_ConnectionPoint = aCP;
         // A fresh, empty list. It is created only together with a connection point.
         m_aEventSinkHelpers = new System.Collections.ArrayList();
      }
      
      /// <summary>
      ///Advise routine for Modified Event
      ///</summary> 
      public void add_Modified(IAcadObjectEvents_ModifiedEventHandler handler) {
         // Each call advises its own sink, even for a handler that is already attached. Adding the
         // same delegate twice gives two sinks, and the handler runs twice per event.
         System.Threading.Monitor.Enter(this);
         try {
            if (m_ConnectionPoint == null) {
               Init();
            }
            IAcadObjectEvents_SinkHelper aSinkHelper = new IAcadObjectEvents_SinkHelper();
            int aCookie = 0;
            // The sink is advised before its delegate is set. If Advise throws, the sink is never
            // added to the list, but the connection point found by Init stays held.
            m_ConnectionPoint.Advise(aSinkHelper, out aCookie);
            // The cookie is stored so that remove_Modified or cleanup can unadvise this exact sink
            // later.
            aSinkHelper.m_dwCookie = aCookie;
            aSinkHelper.m_ModifiedDelegate = handler;
            m_aEventSinkHelpers.Add(aSinkHelper);
         } finally {
            System.Threading.Monitor.Exit(this);
         }
      }
      
      /// <summary>
      ///Unadvise routine for the Modified Event
      ///</summary> 
      public void remove_Modified(IAcadObjectEvents_ModifiedEventHandler handler) {
         // Removes at most one sink per call: the first whose delegate equals the handler, where
         // delegate equality means the same target and method. An unknown handler, or a provider
         // with no list, leaves everything unchanged.
         System.Threading.Monitor.Enter(this);
         try {
            if (m_aEventSinkHelpers != null) {
               int aLen = m_aEventSinkHelpers.Count;
               for(int ii=0; ii < aLen; ii++) {
                  IAcadObjectEvents_SinkHelper sinkHelper = (IAcadObjectEvents_SinkHelper)m_aEventSinkHelpers[ii];
                  if(sinkHelper.m_ModifiedDelegate != null && sinkHelper.m_ModifiedDelegate.Equals(handler)) {
                     // Removing by index during the loop is fine because the break below ends the
                     // loop before the shifted index is used.
                     m_aEventSinkHelpers.RemoveAt(ii);
                     m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                     // aLen is the count taken before RemoveAt, so 1 means the list is now empty.
                     // Example: with two handlers, the first remove sees aLen 2 and keeps the
                     // connection point; the second sees aLen 1 and releases it, so the next add
                     // runs Init again.
                     if(aLen == 1) {
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                     }
                     break;
                  }
               }
            }
         } finally {
            System.Threading.Monitor.Exit(this);
         }
      }
   }
}
