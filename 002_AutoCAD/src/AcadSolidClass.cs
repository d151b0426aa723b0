/*
 * Gives managed code a typed handle on a drawing entity held by a COM server. The class has no
 * fields, and every method is an extern stub whose body the runtime supplies by forwarding the
 * call to the COM object created from the GUID below. Arguments and results cross as VARIANTs,
 * BSTRs, interface pointers or plain scalars, as each MarshalAs specifies, so callers usually
 * check or cast returned objects themselves. The Modified event is wired through the runtime's COM
 * event support, which ties add and remove to the outgoing interface named in the class
 * attributes.
 */
#pragma warning disable 1591

namespace AutoCAD
{
    /// <summary>
    /// ComImport makes new AcadSolidClass() ask COM to create the coclass with this GUID and return
    /// a runtime-callable wrapper, so the GUID has to match the registered server.
    /// ClassInterfaceType.None generates no class interface, so the implemented interfaces are the
    /// only way in. ComSourceInterfaces holds outgoing interface names separated by null characters
    /// and ended by a double null. Here it names one interface, and that interface backs
    /// add_Modified and remove_Modified.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("47C32803-2322-4B65-B546-CEF4867A29A6")]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.ComSourceInterfacesAttribute("AutoCAD.IAcadObjectEvents\0\0")]
    public class AcadSolidClass : IAcadSolid, AcadSolid, IAcadObjectEvents_Event
    {
        //
        // Methods:
        //

        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1026)]
        public virtual extern void GetXData([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] System.String AppName, [global::System.Runtime.InteropServices.OutAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] out System.Object XDataType, [global::System.Runtime.InteropServices.OutAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] out System.Object XDataValue);
        
        /// <summary>
        /// XDataType and XDataValue are marshaled as two independent VARIANTs, so any managed
        /// object passed, including an array, is packed into a VARIANT before the call. Late-bound
        /// IDispatch callers reach this member by DispId 1027, so that number has to match the
        /// server's type library.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1027)]
        public virtual extern void SetXData([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object XDataType, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object XDataValue);
        
        /// <summary>
        /// Because signatures are not preserved, a failing HRESULT from the server is raised as a
        /// managed exception instead of being returned.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1028)]
        public virtual extern void Delete();
        
        /// <summary>
        /// The return is marshaled as UnmanagedType.Interface, so it arrives wrapped as a typed
        /// AcadDictionary. Copy and Mirror differ: they return a bare IDispatch as object, which
        /// the caller must cast.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1033)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern AcadDictionary GetExtensionDictionary();
        
        /// <summary>
        /// TypeLibFunc only records a function flag from the type library. It is metadata and does
        /// not change how the runtime dispatches this call under DispId 1141.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1141)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        public virtual extern void Erase();
        
        /// <summary>
        /// NumberOfObjects and AngleToFill travel as a plain Int32 and Double, while CenterPoint is
        /// packed into a VARIANT. The result's managed type depends on what the server stores in
        /// the returned VARIANT; a SAFEARRAY of VARIANTs arrives as object[], so check it before
        /// casting.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1285)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern System.Object ArrayPolar([global::System.Runtime.InteropServices.InAttribute()] System.Int32 NumberOfObjects, [global::System.Runtime.InteropServices.InAttribute()] System.Double AngleToFill, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object CenterPoint);
        
        /// <summary>
        /// Takes six positional scalars: three Int32 counts, then three Double distances. Types
        /// match within each group, so swapping values compiles silently. For example, (2, 3, 1,
        /// ...) and (3, 2, 1, ...) differ only in which value the server reads as rows.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1286)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern System.Object ArrayRectangular([global::System.Runtime.InteropServices.InAttribute()] System.Int32 NumberOfRows, [global::System.Runtime.InteropServices.InAttribute()] System.Int32 NumberOfColumns, [global::System.Runtime.InteropServices.InAttribute()] System.Int32 NumberOfLevels, [global::System.Runtime.InteropServices.InAttribute()] System.Double DistBetweenRows, [global::System.Runtime.InteropServices.InAttribute()] System.Double DistBetweenCols, [global::System.Runtime.InteropServices.InAttribute()] System.Double DistBetweenLevels);
        
        /// <summary>
        /// With no MarshalAs, HighlightFlag uses the COM interop default for Boolean, VARIANT_BOOL,
        /// so true crosses as -1 and false as 0.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1287)]
        public virtual extern void Highlight([global::System.Runtime.InteropServices.InAttribute()] System.Boolean HighlightFlag);
        
        /// <summary>
        /// Casting the returned object to a typed interface makes the runtime call QueryInterface.
        /// If the server object lacks that interface, the cast throws InvalidCastException.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1288)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        public virtual extern System.Object Copy();
        
        /// <summary>
        /// Both points are VARIANT objects of the same managed type, so swapping FromPoint and
        /// ToPoint compiles without warning. The server still reads them in parameter order.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1289)]
        public virtual extern void Move([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object FromPoint, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object ToPoint);
        
        /// <summary>
        /// RotationAngle is passed as a raw Double with no conversion or range check here; the
        /// caller must supply the unit and range the server expects.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1290)]
        public virtual extern void Rotate([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object BasePoint, [global::System.Runtime.InteropServices.InAttribute()] System.Double RotationAngle);
        
        /// <summary>
        /// Nothing is validated on the managed side, so coincident points or any angle go straight
        /// to the server, which accepts them or fails the call.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1291)]
        public virtual extern void Rotate3D([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object Point1, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object Point2, [global::System.Runtime.InteropServices.InAttribute()] System.Double RotationAngle);
        
        /// <summary>
        /// Like Copy, this returns a bare IDispatch wrapped in object, which the caller casts
        /// before use.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1292)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        public virtual extern System.Object Mirror([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object Point1, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object Point2);
        
        /// <summary>
        /// Takes three VARIANT points in parameter order. The lowercase name point3 only matters to
        /// C# callers who use named arguments.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1293)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        public virtual extern System.Object Mirror3D([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object Point1, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object Point2, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object point3);
        
        /// <summary>
        /// ScaleFactor crosses unchanged; the server alone decides what zero or a negative value
        /// does.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1294)]
        public virtual extern void ScaleEntity([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object BasePoint, [global::System.Runtime.InteropServices.InAttribute()] System.Double ScaleFactor);
        
        /// <summary>
        /// The whole matrix is one VARIANT parameter. A managed double[,] placed here is marshaled
        /// as a two-dimensional SAFEARRAY of doubles.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1295)]
        public virtual extern void TransformBy([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object TransformationMatrix);
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1296)]
        public virtual extern void Update();
        
        /// <summary>
        /// Both corners come back as out VARIANTs. On a failing HRESULT the exception prevents the
        /// caller from reaching code that reads them.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1297)]
        public virtual extern void GetBoundingBox([global::System.Runtime.InteropServices.OutAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] out System.Object MinPoint, [global::System.Runtime.InteropServices.OutAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] out System.Object MaxPoint);
        
        /// <summary>
        /// IntersectObject is sent as an IDispatch pointer, and AcExtendOption goes as its
        /// underlying integer value. The VARIANT result needs the same type check as the array
        /// methods.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1298)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern System.Object IntersectWith([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)] System.Object IntersectObject, [global::System.Runtime.InteropServices.InAttribute()] AcExtendOption option);

        /// <summary>
        /// MethodCodeType.Runtime means the runtime's COM event support supplies this body. Adding
        /// a handler connects a sink to the server's connection point for the interface named in
        /// ComSourceInterfaces, and the sink turns each notification into a delegate call.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void add_Modified([global::System.Runtime.InteropServices.InAttribute()] IAcadObjectEvents_ModifiedEventHandler handler);

        /// <summary>
        /// Removal matches by delegate equality, so pass the same delegate that was given to
        /// add_Modified.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void remove_Modified([global::System.Runtime.InteropServices.InAttribute()] IAcadObjectEvents_ModifiedEventHandler handler);
    }
}
