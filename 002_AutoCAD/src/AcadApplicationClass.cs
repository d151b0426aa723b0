/*
 * Declares the managed face of the application COM object. Every member is an extern whose call
 * the runtime forwards straight to the COM object. The ordinary methods carry DispIds that tie
 * each one to its type library entry, and they pass names as BSTRs and points as VARIANTs. The
 * add_ and remove_ pairs at the end carry no DispId. They implement _DAcadApplicationEvents_Event,
 * and each takes the delegate type declared for the _DAcadApplicationEvents method of the same
 * name.
 */
namespace AutoCAD
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Declared as the creatable application object, and it exposes events through
    /// ComSourceInterfaces. Subscribing to an event on _DAcadApplicationEvents_Event sets up a COM
    /// connection point, so handlers run on COM callbacks.
    /// </summary>
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("1365A45F-0C8F-4806-A26A-6B22AD37EC66")]
    [TypeLibType(TypeLibTypeFlags.FAppObject | TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FPreDeclId)]
    [ComSourceInterfaces("AutoCAD._DAcadApplicationEvents")]
    public class AcadApplicationClass : IAcadApplication, AcadApplication, _DAcadApplicationEvents_Event
    {
        /// <summary>
        /// The list comes back as a VARIANT, so it arrives boxed as object, and its element type
        /// has to be checked at run time.
        /// </summary>
        [DispId(0x12), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object ListArx();
        /// <summary>
        /// Names are marshaled as BSTRs. A null managed string becomes a null BSTR, and how that is
        /// treated is decided by the COM side.
        /// </summary>
        [DispId(0x13), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void LoadArx([In, MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// The result is marshaled as IDispatch, so late-bound access or a cast to a known
        /// interface is needed. The ProgID string is sent as a BSTR.
        /// </summary>
        [DispId(20), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object GetInterfaceObject([MarshalAs(UnmanagedType.BStr), In] string ProgID);
        /// <summary>
        /// UnloadArx takes the same BSTR name form as LoadArx. DispIds 0x13 and 0x17 leave a gap,
        /// and GetInterfaceObject's DispId(20), which is 0x14, falls into it. Decimal and hex ids
        /// are mixed in this class, so compare them as numbers.
        /// </summary>
        [DispId(0x17), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void UnloadArx([In, MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// Update and Quit take no arguments and return nothing. A failure can only come back as an
        /// HRESULT, which the runtime raises as an exception.
        /// </summary>
        [DispId(0x18), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Update();
        [DispId(0x19), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Quit();
        /// <summary>
        /// vParams is passed by reference as a VARIANT, so the callee may replace its contents, and
        /// the caller's object reference can differ after the call returns.
        /// </summary>
        [TypeLibFunc(0x40), DispId(0x1a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Zoom([In] int Type, [In, MarshalAs(UnmanagedType.Struct)] ref object vParams);
        /// <summary>
        /// DispId(30) is 0x1e, so it sits between Zoom at 0x1a and UnloadDVB at 0x1f. LoadDVB and
        /// UnloadDVB take the same BSTR name form.
        /// </summary>
        [DispId(30), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void LoadDVB([MarshalAs(UnmanagedType.BStr), In] string Name);
        [DispId(0x1f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void UnloadDVB([In, MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// The expression travels as a BSTR, and the method returns void, so no evaluation result
        /// reaches the caller through this call.
        /// </summary>
        [DispId(0x21), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Eval([MarshalAs(UnmanagedType.BStr), In] string Expression);
        [DispId(0x23), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RunMacro([In, MarshalAs(UnmanagedType.BStr)] string MacroPath);
        /// <summary>
        /// The Zoom group runs from 0x24 to 0x2b, with GetAcadState at 0x2a placed inside the
        /// range.
        /// </summary>
        [DispId(0x24), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ZoomExtents();
        [DispId(0x25), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ZoomAll();
        /// <summary>
        /// Center is a VARIANT, like the point arguments elsewhere, while Magnify is a plain double
        /// passed by value.
        /// </summary>
        [DispId(0x26), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ZoomCenter([MarshalAs(UnmanagedType.Struct), In] object Center, [In] double Magnify);
        /// <summary>
        /// ScaleType is an AcZoomScaleType enum, which is marshaled as its underlying integer
        /// value.
        /// </summary>
        [DispId(0x27), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ZoomScaled([In] double scale, [In] AcZoomScaleType ScaleType);
        /// <summary>
        /// DispId(40) equals 0x28, so ZoomWindow falls in sequence between ZoomScaled at 0x27 and
        /// ZoomPickWindow at 0x29. Both corners are VARIANTs, lower-left first and upper-right
        /// second.
        /// </summary>
        [DispId(40), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ZoomWindow([In, MarshalAs(UnmanagedType.Struct)] object LowerLeft, [In, MarshalAs(UnmanagedType.Struct)] object UpperRight);
        [DispId(0x29), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ZoomPickWindow();
        /// <summary>
        /// This returns a typed AcadState interface rather than IDispatch, so the COM object must
        /// answer QueryInterface for that interface.
        /// </summary>
        [DispId(0x2a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AcadState GetAcadState();
        [DispId(0x2b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ZoomPrevious();
        /// <summary>
        /// From here to the end no member has a DispId; these are the _DAcadApplicationEvents_Event
        /// methods, one add_ and one remove_ per event. A SysVarChanged handler receives pVal as
        /// object, so it must test the value's type before using it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_SysVarChanged([In] _DAcadApplicationEvents_SysVarChangedEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_SysVarChanged([In] _DAcadApplicationEvents_SysVarChangedEventHandler handler);
        /// <summary>
        /// NewDrawing, AppActivate and AppDeactivate handlers take no arguments, so the call itself
        /// is the only information they get.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_NewDrawing([In] _DAcadApplicationEvents_NewDrawingEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_NewDrawing([In] _DAcadApplicationEvents_NewDrawingEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_AppActivate([In] _DAcadApplicationEvents_AppActivateEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_AppActivate([In] _DAcadApplicationEvents_AppActivateEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_AppDeactivate([In] _DAcadApplicationEvents_AppDeactivateEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_AppDeactivate([In] _DAcadApplicationEvents_AppDeactivateEventHandler handler);
        /// <summary>
        /// The handler receives an int and a bool. The document event of the same name has the same
        /// shape but a different delegate type, so a variable typed for one cannot be passed here.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_WindowMovedOrResized([In] _DAcadApplicationEvents_WindowMovedOrResizedEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_WindowMovedOrResized([In] _DAcadApplicationEvents_WindowMovedOrResizedEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_BeginModal([In] _DAcadApplicationEvents_BeginModalEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_BeginModal([In] _DAcadApplicationEvents_BeginModalEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_EndModal([In] _DAcadApplicationEvents_EndModalEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_EndModal([In] _DAcadApplicationEvents_EndModalEventHandler handler);
        /// <summary>
        /// The BeginQuit handler gets Cancel by ref. Program's handler sets it to True, and the
        /// raiser reads the new value once the call returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_BeginQuit([In] _DAcadApplicationEvents_BeginQuitEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_BeginQuit([In] _DAcadApplicationEvents_BeginQuitEventHandler handler);
        /// <summary>
        /// FileName is by value and only Cancel is by ref, so a handler can write back Cancel but
        /// not a changed name.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_BeginFileDrop([In] _DAcadApplicationEvents_BeginFileDropEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_BeginFileDrop([In] _DAcadApplicationEvents_BeginFileDropEventHandler handler);
        /// <summary>
        /// ARXLoaded and ARXUnloaded pass the file name by value, as do the plot and save events
        /// that follow.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_ARXLoaded([In] _DAcadApplicationEvents_ARXLoadedEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_ARXLoaded([In] _DAcadApplicationEvents_ARXLoadedEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_ARXUnloaded([In] _DAcadApplicationEvents_ARXUnloadedEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_ARXUnloaded([In] _DAcadApplicationEvents_ARXUnloadedEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_BeginPlot([In] _DAcadApplicationEvents_BeginPlotEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_BeginPlot([In] _DAcadApplicationEvents_BeginPlotEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_EndPlot([In] _DAcadApplicationEvents_EndPlotEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_EndPlot([In] _DAcadApplicationEvents_EndPlotEventHandler handler);
        /// <summary>
        /// These save events use their own _DAcadApplicationEvents_ delegate types. A delegate
        /// typed for the document's BeginSave cannot be passed here, even though both take one
        /// string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_BeginSave([In] _DAcadApplicationEvents_BeginSaveEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_BeginSave([In] _DAcadApplicationEvents_BeginSaveEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_EndSave([In] _DAcadApplicationEvents_EndSaveEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_EndSave([In] _DAcadApplicationEvents_EndSaveEventHandler handler);
        /// <summary>
        /// BeginOpen is the only application event that passes its string by ref, so its handler
        /// can replace the file name. EndOpen, next, receives the name by value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_BeginOpen([In] _DAcadApplicationEvents_BeginOpenEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_BeginOpen([In] _DAcadApplicationEvents_BeginOpenEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_EndOpen([In] _DAcadApplicationEvents_EndOpenEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_EndOpen([In] _DAcadApplicationEvents_EndOpenEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_BeginCommand([In] _DAcadApplicationEvents_BeginCommandEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_BeginCommand([In] _DAcadApplicationEvents_BeginCommandEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_EndCommand([In] _DAcadApplicationEvents_EndCommandEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_EndCommand([In] _DAcadApplicationEvents_EndCommandEventHandler handler);
        /// <summary>
        /// BeginLisp takes a single string named Line, while the document's BeginLisp names its
        /// string FirstLine. Both have the same one-string shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_BeginLisp([In] _DAcadApplicationEvents_BeginLispEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_BeginLisp([In] _DAcadApplicationEvents_BeginLispEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_EndLisp([In] _DAcadApplicationEvents_EndLispEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_EndLisp([In] _DAcadApplicationEvents_EndLispEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_LispCancelled([In] _DAcadApplicationEvents_LispCancelledEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_LispCancelled([In] _DAcadApplicationEvents_LispCancelledEventHandler handler);
        /// <summary>
        /// WindowChanged is the last pair, matching the last method of _DAcadApplicationEvents, and
        /// it passes an AcWindowState enum value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void add_WindowChanged([In] _DAcadApplicationEvents_WindowChangedEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void remove_WindowChanged([In] _DAcadApplicationEvents_WindowChangedEventHandler handler);
    }
}
