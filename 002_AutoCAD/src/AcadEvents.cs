/*
 * Defines the contract for three event sources. It declares one delegate type per event and the
 * dispatch interfaces _DAcadApplicationEvents, _DAcadDocumentEvents and IAcadObjectEvents that a
 * raiser calls. For each source it adds a hidden _Event interface through which handlers are added
 * and removed. Each _Event interface names its source interface and provider type in
 * ComEventInterface, which is what Program.Provider reads to build a provider for a container.
 * _DAcadDocumentEvents_SinkHelper implements the document source: each call checks the matching
 * public delegate field and, if set, invokes it with the same arguments, ref ones included, so
 * values a handler writes reach the raiser.
 */
using System;
using System.Runtime.InteropServices;
namespace AutoCAD {

   /// <summary>
   /// Each delegate name carries its source interface, so the application and document versions of
   /// an event are separate types even where their parameters match. A lambda converts to either,
   /// but a variable of one type cannot be assigned to the other. SysVarChanged's pVal is typed
   /// object, so the new value arrives boxed.
   /// </summary>
   public delegate void _DAcadApplicationEvents_SysVarChangedEventHandler(string VarName, object pVal);
   public delegate void _DAcadApplicationEvents_NewDrawingEventHandler();
   public delegate void _DAcadApplicationEvents_AppActivateEventHandler();
   public delegate void _DAcadApplicationEvents_AppDeactivateEventHandler();
   /// <summary>
   /// The int is named window here, while the document event of the same name calls it HWNDFrame.
   /// Both are declared as 32-bit ints.
   /// </summary>
   public delegate void _DAcadApplicationEvents_WindowMovedOrResizedEventHandler(int window, bool iconized);
   public delegate void _DAcadApplicationEvents_BeginModalEventHandler();
   public delegate void _DAcadApplicationEvents_EndModalEventHandler();
   /// <summary>
   /// ref bool lets a handler set Cancel, and the raiser sees the new value after the call.
   /// Program's handler sets it to True.
   /// </summary>
   public delegate void _DAcadApplicationEvents_BeginQuitEventHandler(ref bool Cancel);
   /// <summary>
   /// Only Cancel is by ref. A handler that reassigns FileName changes its own copy, and the raiser
   /// never sees it.
   /// </summary>
   public delegate void _DAcadApplicationEvents_BeginFileDropEventHandler(string FileName, ref bool Cancel);
   public delegate void _DAcadApplicationEvents_ARXLoadedEventHandler(string FileName);
   public delegate void _DAcadApplicationEvents_ARXUnloadedEventHandler(string FileName);
   public delegate void _DAcadApplicationEvents_BeginPlotEventHandler(string FileName);
   public delegate void _DAcadApplicationEvents_EndPlotEventHandler(string FileName);
   public delegate void _DAcadApplicationEvents_BeginSaveEventHandler(string FileName);
   public delegate void _DAcadApplicationEvents_EndSaveEventHandler(string FileName);
   /// <summary>
   /// FileName is by ref, so a handler that reassigns it hands the new name back to the caller.
   /// Every handler sees the value as the previous handler left it.
   /// </summary>
   public delegate void _DAcadApplicationEvents_BeginOpenEventHandler(ref string FileName);
   public delegate void _DAcadApplicationEvents_EndOpenEventHandler(string FileName);
   public delegate void _DAcadApplicationEvents_BeginCommandEventHandler(string CommandName);
   public delegate void _DAcadApplicationEvents_EndCommandEventHandler(string CommandName);
   public delegate void _DAcadApplicationEvents_BeginLispEventHandler(string Line);
   public delegate void _DAcadApplicationEvents_EndLispEventHandler();
   public delegate void _DAcadApplicationEvents_LispCancelledEventHandler();
   public delegate void _DAcadApplicationEvents_WindowChangedEventHandler(AcWindowState WindowState);

   /// <summary>
   /// The document delegates start here. BeginSave takes a plain string, so unlike the
   /// application's BeginOpen, a handler cannot change the name the raiser holds.
   /// </summary>
   public delegate void _DAcadDocumentEvents_BeginSaveEventHandler(string FileName);
   public delegate void _DAcadDocumentEvents_EndSaveEventHandler(string FileName);
   public delegate void _DAcadDocumentEvents_BeginCommandEventHandler(string CommandName);
   public delegate void _DAcadDocumentEvents_EndCommandEventHandler(string CommandName);
   public delegate void _DAcadDocumentEvents_BeginLispEventHandler(string FirstLine);
   public delegate void _DAcadDocumentEvents_EndLispEventHandler();
   public delegate void _DAcadDocumentEvents_LispCancelledEventHandler();
   public delegate void _DAcadDocumentEvents_SelectionChangedEventHandler();
   public delegate void _DAcadDocumentEvents_ActivateEventHandler();
   public delegate void _DAcadDocumentEvents_DeactivateEventHandler();
   /// <summary>
   /// PickPoint is typed object, so the handler has to cast it to whatever the raiser put into the
   /// argument.
   /// </summary>
   public delegate void _DAcadDocumentEvents_BeginRightClickEventHandler(object PickPoint);
   /// <summary>
   /// Each shortcut-menu delegate takes AcadPopupMenu by ref. A handler may therefore replace the
   /// menu reference itself, not just change the menu it points to.
   /// </summary>
   public delegate void _DAcadDocumentEvents_BeginShortcutMenuDefaultEventHandler(ref AcadPopupMenu ShortcutMenu);
   /// <summary>
   /// There are two ref arguments, so the handler can replace both the menu and the selection set.
   /// </summary>
   public delegate void _DAcadDocumentEvents_BeginShortcutMenuEditEventHandler(ref AcadPopupMenu ShortcutMenu, ref AcadSelectionSet SelectionSet);
   /// <summary>
   /// ShortcutMenu is by ref, but Command is a by-value string.
   /// </summary>
   public delegate void _DAcadDocumentEvents_BeginShortcutMenuCommandEventHandler(ref AcadPopupMenu ShortcutMenu, string Command);
   public delegate void _DAcadDocumentEvents_BeginShortcutMenuGripEventHandler(ref AcadPopupMenu ShortcutMenu);
   public delegate void _DAcadDocumentEvents_BeginShortcutMenuOsnapEventHandler(ref AcadPopupMenu ShortcutMenu);
   public delegate void _DAcadDocumentEvents_EndShortcutMenuEventHandler(ref AcadPopupMenu ShortcutMenu);
   public delegate void _DAcadDocumentEvents_BeginDoubleClickEventHandler(object PickPoint);
   public delegate void _DAcadDocumentEvents_ObjectAddedEventHandler(object Object);
   /// <summary>
   /// Only an int ID arrives here, whereas ObjectAdded and ObjectModified pass the object itself,
   /// typed as object.
   /// </summary>
   public delegate void _DAcadDocumentEvents_ObjectErasedEventHandler(int ObjectID);
   public delegate void _DAcadDocumentEvents_ObjectModifiedEventHandler(object Object);
   public delegate void _DAcadDocumentEvents_BeginPlotEventHandler(string DrawingName);
   public delegate void _DAcadDocumentEvents_EndPlotEventHandler(string DrawingName);
   /// <summary>
   /// This has the same int-and-bool shape as the application's WindowMovedOrResized, but the bool
   /// is named bMoved rather than iconized.
   /// </summary>
   public delegate void _DAcadDocumentEvents_WindowMovedOrResizedEventHandler(int HWNDFrame, bool bMoved);
   public delegate void _DAcadDocumentEvents_LayoutSwitchedEventHandler(string LayoutName);
   public delegate void _DAcadDocumentEvents_WindowChangedEventHandler(AcWindowState WindowState);
   public delegate void _DAcadDocumentEvents_BeginCloseEventHandler();

   public delegate void IAcadObjectEvents_ModifiedEventHandler(AcadObject Object);

   /// <summary>
   /// InterfaceIsIDispatch makes implementers receive these calls as dispatch calls, and FHidden
   /// keeps the interface out of type library browsers. Each method's parameter list matches its
   /// delegate one for one, including which parameters are ref.
   /// </summary>
   [ComImport, Guid("407EBC22-4028-49A9-8D57-7DE9DE984C1E"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
   public interface _DAcadApplicationEvents {
      void SysVarChanged(string VarName, object pVal);
      void NewDrawing();
      void AppActivate();
      void AppDeactivate();
      void WindowMovedOrResized(int window, bool iconized);
      void BeginModal();
      void EndModal();
      /// <summary>
      /// This interface has ref parameters only on BeginQuit, BeginFileDrop and BeginOpen. Those
      /// are the only calls whose caller can read back what a handler wrote.
      /// </summary>
      void BeginQuit(ref bool Cancel);
      void BeginFileDrop(string FileName, ref bool Cancel);
      void ARXLoaded(string FileName);
      void ARXUnloaded(string FileName);
      void BeginPlot(string FileName);
      void EndPlot(string FileName);
      void BeginSave(string FileName);
      void EndSave(string FileName);
      void BeginOpen(ref string FileName);
      void EndOpen(string FileName);
      void BeginCommand(string CommandName);
      void EndCommand(string CommandName);
      void BeginLisp(string Line);
      void EndLisp();
      void LispCancelled();
      void WindowChanged(AcWindowState WindowState);
   }

   /// <summary>
   /// The document source has 27 methods, against the application's 23. The sink helper below keeps
   /// one delegate field per method, in the same order.
   /// </summary>
   [ComImport, Guid("034CEC0A-DC29-4BD9-B142-7822A1D26B0F"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
   public interface _DAcadDocumentEvents {
      void BeginSave(string FileName);
      void EndSave(string FileName);
      void BeginCommand(string CommandName);
      void EndCommand(string CommandName);
      void BeginLisp(string FirstLine);
      void EndLisp();
      void LispCancelled();
      void SelectionChanged();
      void Activate();
      void Deactivate();
      void BeginRightClick(object PickPoint);
      /// <summary>
      /// Six methods, this one through EndShortcutMenu, take ShortcutMenu by ref, so a sink can
      /// hand a replaced menu back to the raiser.
      /// </summary>
      void BeginShortcutMenuDefault(ref AcadPopupMenu ShortcutMenu);
      void BeginShortcutMenuEdit(ref AcadPopupMenu ShortcutMenu, ref AcadSelectionSet SelectionSet);
      void BeginShortcutMenuCommand(ref AcadPopupMenu ShortcutMenu, string Command);
      void BeginShortcutMenuGrip(ref AcadPopupMenu ShortcutMenu);
      void BeginShortcutMenuOsnap(ref AcadPopupMenu ShortcutMenu);
      void EndShortcutMenu(ref AcadPopupMenu ShortcutMenu);
      void BeginDoubleClick(object PickPoint);
      void ObjectAdded(object Object);
      void ObjectErased(int ObjectID);
      void ObjectModified(object Object);
      void BeginPlot(string DrawingName);
      void EndPlot(string DrawingName);
      void WindowMovedOrResized(int HWNDFrame, bool bMoved);
      void LayoutSwitched(string LayoutName);
      void WindowChanged(AcWindowState WindowState);
      void BeginClose();
   }

   [ComImport, Guid("848D9EE9-8E07-4699-9424-B8CD7A61AF09"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
   public interface IAcadObjectEvents {
      void Modified(AcadObject Object);
   }

   /// <summary>
   /// Program.Provider reads this attribute. The first type is the source interface, and the second
   /// is the provider that Provider&lt;T&gt; creates with the container as constructor argument.
   /// Changing the second type changes what gets created.
   /// </summary>
   [ComEventInterface(typeof(_DAcadApplicationEvents), typeof(_DAcadApplicationEvents_EventProvider))]
   [TypeLibType(TypeLibTypeFlags.FHidden)]
   public interface _DAcadApplicationEvents_Event {
      /// <summary>
      /// These are plain methods named add_ and remove_, not C# events. Callers invoke them by
      /// name, as Program does, because += is not available on them.
      /// </summary>
      void add_SysVarChanged(_DAcadApplicationEvents_SysVarChangedEventHandler handler);
      void remove_SysVarChanged(_DAcadApplicationEvents_SysVarChangedEventHandler handler);
      void add_NewDrawing(_DAcadApplicationEvents_NewDrawingEventHandler handler);
      void remove_NewDrawing(_DAcadApplicationEvents_NewDrawingEventHandler handler);
      void add_AppActivate(_DAcadApplicationEvents_AppActivateEventHandler handler);
      void remove_AppActivate(_DAcadApplicationEvents_AppActivateEventHandler handler);
      void add_AppDeactivate(_DAcadApplicationEvents_AppDeactivateEventHandler handler);
      void remove_AppDeactivate(_DAcadApplicationEvents_AppDeactivateEventHandler handler);
      void add_WindowMovedOrResized(_DAcadApplicationEvents_WindowMovedOrResizedEventHandler handler);
      void remove_WindowMovedOrResized(_DAcadApplicationEvents_WindowMovedOrResizedEventHandler handler);
      void add_BeginModal(_DAcadApplicationEvents_BeginModalEventHandler handler);
      void remove_BeginModal(_DAcadApplicationEvents_BeginModalEventHandler handler);
      void add_EndModal(_DAcadApplicationEvents_EndModalEventHandler handler);
      void remove_EndModal(_DAcadApplicationEvents_EndModalEventHandler handler);
      void add_BeginQuit(_DAcadApplicationEvents_BeginQuitEventHandler handler);
      void remove_BeginQuit(_DAcadApplicationEvents_BeginQuitEventHandler handler);
      void add_BeginFileDrop(_DAcadApplicationEvents_BeginFileDropEventHandler handler);
      void remove_BeginFileDrop(_DAcadApplicationEvents_BeginFileDropEventHandler handler);
      void add_ARXLoaded(_DAcadApplicationEvents_ARXLoadedEventHandler handler);
      void remove_ARXLoaded(_DAcadApplicationEvents_ARXLoadedEventHandler handler);
      void add_ARXUnloaded(_DAcadApplicationEvents_ARXUnloadedEventHandler handler);
      void remove_ARXUnloaded(_DAcadApplicationEvents_ARXUnloadedEventHandler handler);
      void add_BeginPlot(_DAcadApplicationEvents_BeginPlotEventHandler handler);
      void remove_BeginPlot(_DAcadApplicationEvents_BeginPlotEventHandler handler);
      void add_EndPlot(_DAcadApplicationEvents_EndPlotEventHandler handler);
      void remove_EndPlot(_DAcadApplicationEvents_EndPlotEventHandler handler);
      void add_BeginSave(_DAcadApplicationEvents_BeginSaveEventHandler handler);
      void remove_BeginSave(_DAcadApplicationEvents_BeginSaveEventHandler handler);
      void add_EndSave(_DAcadApplicationEvents_EndSaveEventHandler handler);
      void remove_EndSave(_DAcadApplicationEvents_EndSaveEventHandler handler);
      void add_BeginOpen(_DAcadApplicationEvents_BeginOpenEventHandler handler);
      void remove_BeginOpen(_DAcadApplicationEvents_BeginOpenEventHandler handler);
      void add_EndOpen(_DAcadApplicationEvents_EndOpenEventHandler handler);
      void remove_EndOpen(_DAcadApplicationEvents_EndOpenEventHandler handler);
      void add_BeginCommand(_DAcadApplicationEvents_BeginCommandEventHandler handler);
      void remove_BeginCommand(_DAcadApplicationEvents_BeginCommandEventHandler handler);
      void add_EndCommand(_DAcadApplicationEvents_EndCommandEventHandler handler);
      void remove_EndCommand(_DAcadApplicationEvents_EndCommandEventHandler handler);
      void add_BeginLisp(_DAcadApplicationEvents_BeginLispEventHandler handler);
      void remove_BeginLisp(_DAcadApplicationEvents_BeginLispEventHandler handler);
      void add_EndLisp(_DAcadApplicationEvents_EndLispEventHandler handler);
      void remove_EndLisp(_DAcadApplicationEvents_EndLispEventHandler handler);
      void add_LispCancelled(_DAcadApplicationEvents_LispCancelledEventHandler handler);
      void remove_LispCancelled(_DAcadApplicationEvents_LispCancelledEventHandler handler);
      void add_WindowChanged(_DAcadApplicationEvents_WindowChangedEventHandler handler);
      void remove_WindowChanged(_DAcadApplicationEvents_WindowChangedEventHandler handler);
   }

   /// <summary>
   /// This uses the same attribute pattern, pairing the document source with its own provider type.
   /// </summary>
   [ComEventInterface(typeof(_DAcadDocumentEvents), typeof(_DAcadDocumentEvents_EventProvider))]
   [TypeLibType(TypeLibTypeFlags.FHidden)]
   public interface _DAcadDocumentEvents_Event {
      /// <summary>
      /// These are declared as C# events. The compiler gives implementers add_BeginSave and
      /// remove_BeginSave accessors, and callers use += and -=, as Program does for BeginSave.
      /// </summary>
      event _DAcadDocumentEvents_BeginSaveEventHandler BeginSave;
      event _DAcadDocumentEvents_EndSaveEventHandler EndSave;
      event _DAcadDocumentEvents_BeginCommandEventHandler BeginCommand;
      event _DAcadDocumentEvents_EndCommandEventHandler EndCommand;
      event _DAcadDocumentEvents_BeginLispEventHandler BeginLisp;
      event _DAcadDocumentEvents_EndLispEventHandler EndLisp;
      event _DAcadDocumentEvents_LispCancelledEventHandler LispCancelled;
      event _DAcadDocumentEvents_SelectionChangedEventHandler SelectionChanged;
      event _DAcadDocumentEvents_ActivateEventHandler Activate;
      event _DAcadDocumentEvents_DeactivateEventHandler Deactivate;
      event _DAcadDocumentEvents_BeginRightClickEventHandler BeginRightClick;
      event _DAcadDocumentEvents_BeginShortcutMenuDefaultEventHandler BeginShortcutMenuDefault;
      event _DAcadDocumentEvents_BeginShortcutMenuEditEventHandler BeginShortcutMenuEdit;
      event _DAcadDocumentEvents_BeginShortcutMenuCommandEventHandler BeginShortcutMenuCommand;
      event _DAcadDocumentEvents_BeginShortcutMenuGripEventHandler BeginShortcutMenuGrip;
      event _DAcadDocumentEvents_BeginShortcutMenuOsnapEventHandler BeginShortcutMenuOsnap;
      event _DAcadDocumentEvents_EndShortcutMenuEventHandler EndShortcutMenu;
      event _DAcadDocumentEvents_BeginDoubleClickEventHandler BeginDoubleClick;
      event _DAcadDocumentEvents_ObjectAddedEventHandler ObjectAdded;
      event _DAcadDocumentEvents_ObjectErasedEventHandler ObjectErased;
      event _DAcadDocumentEvents_ObjectModifiedEventHandler ObjectModified;
      event _DAcadDocumentEvents_BeginPlotEventHandler BeginPlot;
      event _DAcadDocumentEvents_EndPlotEventHandler EndPlot;
      event _DAcadDocumentEvents_WindowMovedOrResizedEventHandler WindowMovedOrResized;
      event _DAcadDocumentEvents_LayoutSwitchedEventHandler LayoutSwitched;
      event _DAcadDocumentEvents_WindowChangedEventHandler WindowChanged;
      event _DAcadDocumentEvents_BeginCloseEventHandler BeginClose;
   }

   /// <summary>
   /// This uses the same pattern for the object source, which exposes only Modified through add_
   /// and remove_ methods.
   /// </summary>
   [ComEventInterface(typeof(IAcadObjectEvents), typeof(IAcadObjectEvents_EventProvider))]
   [TypeLibType(TypeLibTypeFlags.FHidden)]
   public interface IAcadObjectEvents_Event {
      void add_Modified(IAcadObjectEvents_ModifiedEventHandler handler);
      void remove_Modified(IAcadObjectEvents_ModifiedEventHandler handler);
   }

   /// <summary>
   ///SinkHelper to implement _DAcadDocumentEvents
   ///</summary> 
   [ClassInterface(ClassInterfaceType.None)]
   [TypeLibType(TypeLibTypeFlags.FHidden)]
   public sealed class _DAcadDocumentEvents_SinkHelper : _DAcadDocumentEvents
   {
      /// <summary>
      /// Each public field serves one document event and starts null. A null field makes the
      /// matching method below return without doing anything. A field holds one delegate reference;
      /// if that reference is a combined multicast delegate, C# invokes its handlers in order, and
      /// ref arguments carry each handler's writes to the next.
      /// </summary>
      public _DAcadDocumentEvents_BeginSaveEventHandler m_BeginSaveDelegate = null;
      public _DAcadDocumentEvents_EndSaveEventHandler m_EndSaveDelegate = null;
      public _DAcadDocumentEvents_BeginCommandEventHandler m_BeginCommandDelegate = null;
      public _DAcadDocumentEvents_EndCommandEventHandler m_EndCommandDelegate = null;
      public _DAcadDocumentEvents_BeginLispEventHandler m_BeginLispDelegate = null;
      public _DAcadDocumentEvents_EndLispEventHandler m_EndLispDelegate = null;
      public _DAcadDocumentEvents_LispCancelledEventHandler m_LispCancelledDelegate = null;
      public _DAcadDocumentEvents_SelectionChangedEventHandler m_SelectionChangedDelegate = null;
      public _DAcadDocumentEvents_ActivateEventHandler m_ActivateDelegate = null;
      public _DAcadDocumentEvents_DeactivateEventHandler m_DeactivateDelegate = null;
      public _DAcadDocumentEvents_BeginRightClickEventHandler m_BeginRightClickDelegate = null;
      public _DAcadDocumentEvents_BeginShortcutMenuDefaultEventHandler m_BeginShortcutMenuDefaultDelegate = null;
      public _DAcadDocumentEvents_BeginShortcutMenuEditEventHandler m_BeginShortcutMenuEditDelegate = null;
      public _DAcadDocumentEvents_BeginShortcutMenuCommandEventHandler m_BeginShortcutMenuCommandDelegate = null;
      public _DAcadDocumentEvents_BeginShortcutMenuGripEventHandler m_BeginShortcutMenuGripDelegate = null;
      public _DAcadDocumentEvents_BeginShortcutMenuOsnapEventHandler m_BeginShortcutMenuOsnapDelegate = null;
      public _DAcadDocumentEvents_EndShortcutMenuEventHandler m_EndShortcutMenuDelegate = null;
      public _DAcadDocumentEvents_BeginDoubleClickEventHandler m_BeginDoubleClickDelegate = null;
      public _DAcadDocumentEvents_ObjectAddedEventHandler m_ObjectAddedDelegate = null;
      public _DAcadDocumentEvents_ObjectErasedEventHandler m_ObjectErasedDelegate = null;
      public _DAcadDocumentEvents_ObjectModifiedEventHandler m_ObjectModifiedDelegate = null;
      public _DAcadDocumentEvents_BeginPlotEventHandler m_BeginPlotDelegate = null;
      public _DAcadDocumentEvents_EndPlotEventHandler m_EndPlotDelegate = null;
      public _DAcadDocumentEvents_WindowMovedOrResizedEventHandler m_WindowMovedOrResizedDelegate = null;
      public _DAcadDocumentEvents_LayoutSwitchedEventHandler m_LayoutSwitchedDelegate = null;
      public _DAcadDocumentEvents_WindowChangedEventHandler m_WindowChangedDelegate = null;
      public _DAcadDocumentEvents_BeginCloseEventHandler m_BeginCloseDelegate = null;
      public int m_dwCookie = 0;
      
      /// <summary>
      /// The constructor is internal and parameterless, so only this assembly can create a sink. A
      /// new sink ignores every event until its fields are assigned.
      /// </summary>
      internal _DAcadDocumentEvents_SinkHelper()
      {
      }

      /// <summary>
      /// Each forwarding method checks its field and, if it is set, calls it with the arguments
      /// unchanged. There is no try/catch, so an exception thrown by a handler propagates to
      /// whoever raised the event.
      /// </summary>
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
      
      public void BeginLisp(string FirstLine) {
         if (m_BeginLispDelegate != null ) {
                           m_BeginLispDelegate(FirstLine);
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
      
      public void SelectionChanged() {
         if (m_SelectionChangedDelegate != null ) {
                           m_SelectionChangedDelegate();
                           return;
                        }
      }      
      
      public void Activate() {
         if (m_ActivateDelegate != null ) {
                           m_ActivateDelegate();
                           return;
                        }
      }      
      
      public void Deactivate() {
         if (m_DeactivateDelegate != null ) {
                           m_DeactivateDelegate();
                           return;
                        }
      }      
      
      public void BeginRightClick(object PickPoint) {
         if (m_BeginRightClickDelegate != null ) {
                           m_BeginRightClickDelegate(PickPoint);
                           return;
                        }
      }      
      
      /// <summary>
      /// The ref passes straight through to the delegate, so the raiser gets back any menu the
      /// handler assigns. With no handler, the reference is left as it was.
      /// </summary>
      public void BeginShortcutMenuDefault(ref AcadPopupMenu ShortcutMenu) {
         if (m_BeginShortcutMenuDefaultDelegate != null ) {
                           m_BeginShortcutMenuDefaultDelegate(ref ShortcutMenu);
                           return;
                        }
      }      
      
      /// <summary>
      /// Both refs are forwarded in the same order, menu first and selection set second, so a
      /// handler's replacements for either reach the raiser.
      /// </summary>
      public void BeginShortcutMenuEdit(ref AcadPopupMenu ShortcutMenu, ref AcadSelectionSet SelectionSet) {
         if (m_BeginShortcutMenuEditDelegate != null ) {
                           m_BeginShortcutMenuEditDelegate(ref ShortcutMenu, ref SelectionSet);
                           return;
                        }
      }      
      
      /// <summary>
      /// Only the menu is forwarded by ref; Command is copied, so a handler's change to it stays
      /// local.
      /// </summary>
      public void BeginShortcutMenuCommand(ref AcadPopupMenu ShortcutMenu, string Command) {
         if (m_BeginShortcutMenuCommandDelegate != null ) {
                           m_BeginShortcutMenuCommandDelegate(ref ShortcutMenu, Command);
                           return;
                        }
      }      
      
      public void BeginShortcutMenuGrip(ref AcadPopupMenu ShortcutMenu) {
         if (m_BeginShortcutMenuGripDelegate != null ) {
                           m_BeginShortcutMenuGripDelegate(ref ShortcutMenu);
                           return;
                        }
      }      
      
      public void BeginShortcutMenuOsnap(ref AcadPopupMenu ShortcutMenu) {
         if (m_BeginShortcutMenuOsnapDelegate != null ) {
                           m_BeginShortcutMenuOsnapDelegate(ref ShortcutMenu);
                           return;
                        }
      }      
      
      public void EndShortcutMenu(ref AcadPopupMenu ShortcutMenu) {
         if (m_EndShortcutMenuDelegate != null ) {
                           m_EndShortcutMenuDelegate(ref ShortcutMenu);
                           return;
                        }
      }      
      
      public void BeginDoubleClick(object PickPoint) {
         if (m_BeginDoubleClickDelegate != null ) {
                           m_BeginDoubleClickDelegate(PickPoint);
                           return;
                        }
      }      
      
      public void ObjectAdded(object Object) {
         if (m_ObjectAddedDelegate != null ) {
                           m_ObjectAddedDelegate(Object);
                           return;
                        }
      }      
      
      /// <summary>
      /// This forwards an int ID, not an object, matching the ObjectErased delegate.
      /// </summary>
      public void ObjectErased(int ObjectID) {
         if (m_ObjectErasedDelegate != null ) {
                           m_ObjectErasedDelegate(ObjectID);
                           return;
                        }
      }      
      
      public void ObjectModified(object Object) {
         if (m_ObjectModifiedDelegate != null ) {
                           m_ObjectModifiedDelegate(Object);
                           return;
                        }
      }      
      
      public void BeginPlot(string DrawingName) {
         if (m_BeginPlotDelegate != null ) {
                           m_BeginPlotDelegate(DrawingName);
                           return;
                        }
      }      
      
      public void EndPlot(string DrawingName) {
         if (m_EndPlotDelegate != null ) {
                           m_EndPlotDelegate(DrawingName);
                           return;
                        }
      }      
      
      /// <summary>
      /// HWNDFrame and bMoved pass through by value, so nothing written by the handler returns to
      /// the raiser.
      /// </summary>
      public void WindowMovedOrResized(int HWNDFrame, bool bMoved) {
         if (m_WindowMovedOrResizedDelegate != null ) {
                           m_WindowMovedOrResizedDelegate(HWNDFrame, bMoved);
                           return;
                        }
      }      
      
      public void LayoutSwitched(string LayoutName) {
         if (m_LayoutSwitchedDelegate != null ) {
                           m_LayoutSwitchedDelegate(LayoutName);
                           return;
                        }
      }      
      
      public void WindowChanged(AcWindowState WindowState) {
         if (m_WindowChangedDelegate != null ) {
                           m_WindowChangedDelegate(WindowState);
                           return;
                        }
      }      
      
      /// <summary>
      /// BeginClose is the last of the 27 forwarding methods, in the same order as
      /// _DAcadDocumentEvents. Like the other no-argument events, it only signals that the event
      /// happened.
      /// </summary>
      public void BeginClose() {
         if (m_BeginCloseDelegate != null ) {
                           m_BeginCloseDelegate();
                           return;
                        }
      }      
      
   }
}
