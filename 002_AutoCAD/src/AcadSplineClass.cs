/*
 * Exposes a spline entity owned by a COM server to managed code. Every member is an extern stub
 * that the runtime forwards to the COM object created from this class's GUID, and the class keeps
 * no managed state. Members shared with the other entity classes keep the same DispIds from 1026
 * upward, while the spline-specific members use DispIds 14 through 25. Those spline members read,
 * set, add and delete per-point data by an Int32 Index, with points crossing as VARIANTs and
 * weights as plain Doubles. Modified is subscribed through the same runtime event support used by
 * the other entity classes.
 */
#pragma warning disable 1591

namespace AutoCAD
{
    /// <summary>
    /// new creates the COM coclass with this GUID and returns a runtime-callable wrapper.
    /// ClassInterfaceType.None leaves the listed interfaces as the only entry points. The
    /// double-null-terminated ComSourceInterfaces list names the outgoing interface that the
    /// Modified accessors connect to.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("3FF3D4A0-C89A-4C2B-9847-3DB02BC22F33")]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.ComSourceInterfacesAttribute("AutoCAD.IAcadObjectEvents\0\0")]
    public class AcadSplineClass : IAcadSpline, AcadSpline, IAcadObjectEvents_Event
    {
        //
        // Methods:
        //

        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1026)]
        public virtual extern void GetXData([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] System.String AppName, [global::System.Runtime.InteropServices.OutAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] out System.Object XDataType, [global::System.Runtime.InteropServices.OutAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] out System.Object XDataValue);

        /// <summary>
        /// Type and value go across as separate VARIANTs built from whatever managed objects are
        /// passed. DispId 1027 must match the server so that late-bound callers reach this member.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1027)]
        public virtual extern void SetXData([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object XDataType, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object XDataValue);

        /// <summary>
        /// A server-side failure comes back as a managed exception, because the HRESULT is not
        /// exposed to the caller.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1028)]
        public virtual extern void Delete();

        /// <summary>
        /// The Interface marshaling hands back a typed AcadDictionary wrapper, so no cast is
        /// needed, unlike the IDispatch results of Copy and Mirror.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1033)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern AcadDictionary GetExtensionDictionary();

        /// <summary>
        /// The TypeLibFunc flag is metadata only; dispatch still uses DispId 1141.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1141)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        public virtual extern void Erase();

        /// <summary>
        /// CenterPoint is wrapped in a VARIANT, and the result is an object whose type depends on
        /// the server's VARIANT contents, so inspect it before casting.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1285)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern System.Object ArrayPolar([global::System.Runtime.InteropServices.InAttribute()] System.Int32 NumberOfObjects, [global::System.Runtime.InteropServices.InAttribute()] System.Double AngleToFill, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object CenterPoint);

        /// <summary>
        /// The three Int32 counts come first, then the three Double distances. Values within each
        /// group can be swapped by mistake without a compile error.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1286)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern System.Object ArrayRectangular([global::System.Runtime.InteropServices.InAttribute()] System.Int32 NumberOfRows, [global::System.Runtime.InteropServices.InAttribute()] System.Int32 NumberOfColumns, [global::System.Runtime.InteropServices.InAttribute()] System.Int32 NumberOfLevels, [global::System.Runtime.InteropServices.InAttribute()] System.Double DistBetweenRows, [global::System.Runtime.InteropServices.InAttribute()] System.Double DistBetweenCols, [global::System.Runtime.InteropServices.InAttribute()] System.Double DistBetweenLevels);

        /// <summary>
        /// HighlightFlag uses the default Boolean marshaling for COM, VARIANT_BOOL, where true is
        /// -1.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1287)]
        public virtual extern void Highlight([global::System.Runtime.InteropServices.InAttribute()] System.Boolean HighlightFlag);

        /// <summary>
        /// The IDispatch result is wrapped as object. Casting it to an interface triggers
        /// QueryInterface and throws InvalidCastException if that interface is unsupported.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1288)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        public virtual extern System.Object Copy();

        /// <summary>
        /// Both points have the same VARIANT type, so their order is only enforced by the caller.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1289)]
        public virtual extern void Move([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object FromPoint, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object ToPoint);

        /// <summary>
        /// The angle goes across unconverted and unchecked.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1290)]
        public virtual extern void Rotate([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object BasePoint, [global::System.Runtime.InteropServices.InAttribute()] System.Double RotationAngle);

        /// <summary>
        /// Both points are packed into VARIANTs and the angle is sent as a Double. Any rejection
        /// comes from the server as an exception.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1291)]
        public virtual extern void Rotate3D([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object Point1, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object Point2, [global::System.Runtime.InteropServices.InAttribute()] System.Double RotationAngle);

        /// <summary>
        /// The result arrives as IDispatch-backed object and must be cast before typed use.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1292)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        public virtual extern System.Object Mirror([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object Point1, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object Point2);

        /// <summary>
        /// The three points are positional VARIANTs, and the result is an IDispatch object like
        /// Mirror's.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1293)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        public virtual extern System.Object Mirror3D([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object Point1, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object Point2, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object point3);

        /// <summary>
        /// No managed check screens zero or negative factors.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1294)]
        public virtual extern void ScaleEntity([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object BasePoint, [global::System.Runtime.InteropServices.InAttribute()] System.Double ScaleFactor);

        /// <summary>
        /// The whole matrix is passed as one VARIANT. A double[,] is marshaled as a two-dimensional
        /// SAFEARRAY.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1295)]
        public virtual extern void TransformBy([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object TransformationMatrix);

        /// <summary>
        /// Takes no input and returns nothing; failure shows up only as an exception.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1296)]
        public virtual extern void Update();

        /// <summary>
        /// The out VARIANT corners are usable only after the call returns without throwing.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1297)]
        public virtual extern void GetBoundingBox([global::System.Runtime.InteropServices.OutAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] out System.Object MinPoint, [global::System.Runtime.InteropServices.OutAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] out System.Object MaxPoint);

        /// <summary>
        /// The other entity is passed as IDispatch and the extend option as the enum's integer
        /// value. The returned object needs a type check.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1298)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern System.Object IntersectWith([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)] System.Object IntersectObject, [global::System.Runtime.InteropServices.InAttribute()] AcExtendOption option);

        /// <summary>
        /// Index is a plain Int32 with no managed bounds check, and controlPoint is packed into a
        /// VARIANT. An index the server refuses surfaces as an exception from the failing HRESULT.
        /// DispIds 14 to 25 are spline-only numbers that late-bound callers rely on staying fixed.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(14)]
        public virtual extern void SetControlPoint([global::System.Runtime.InteropServices.InAttribute()] System.Int32 Index, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object controlPoint);

        /// <summary>
        /// The point comes back as a VARIANT-backed object. Because SetControlPoint uses the same
        /// VARIANT marshaling, a value read here can be passed back there unchanged.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(15)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern System.Object GetControlPoint([global::System.Runtime.InteropServices.InAttribute()] System.Int32 Index);

        /// <summary>
        /// SetFitPoint and AddFitPoint share the parameter shape (Int32 Index, VARIANT point) and
        /// differ only in DispId, 16 versus 20. Calling one in place of the other compiles without
        /// complaint.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual extern void SetFitPoint([global::System.Runtime.InteropServices.InAttribute()] System.Int32 Index, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object fitPoint);

        /// <summary>
        /// Returns the fit point as a VARIANT-backed object; the caller casts it according to what
        /// the server stored.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(17)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern System.Object GetFitPoint([global::System.Runtime.InteropServices.InAttribute()] System.Int32 Index);

        /// <summary>
        /// Both arguments are scalars, so nothing is wrapped in a VARIANT. Zero or negative weights
        /// are not screened here and are left for the server to judge.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(18)]
        public virtual extern void SetWeight([global::System.Runtime.InteropServices.InAttribute()] System.Int32 Index, [global::System.Runtime.InteropServices.InAttribute()] System.Double weight);

        /// <summary>
        /// Unlike the point getters, this returns a native Double directly, so no cast or type
        /// check is needed.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(19)]
        public virtual extern System.Double GetWeight([global::System.Runtime.InteropServices.InAttribute()] System.Int32 Index);

        /// <summary>
        /// Has the same signature shape as SetFitPoint; for late-bound callers, DispId 20 is the
        /// only thing that distinguishes it. Where the point lands relative to Index is decided by
        /// the server.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(20)]
        public virtual extern void AddFitPoint([global::System.Runtime.InteropServices.InAttribute()] System.Int32 Index, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object fitPoint);

        /// <summary>
        /// Takes only the Index. An index outside what the server holds is reported through a
        /// failing HRESULT, which becomes a managed exception.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(21)]
        public virtual extern void DeleteFitPoint([global::System.Runtime.InteropServices.InAttribute()] System.Int32 Index);

        /// <summary>
        /// Order is sent as an Int32 with no managed validation; the server alone decides whether a
        /// value is accepted.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(22)]
        public virtual extern void ElevateOrder([global::System.Runtime.InteropServices.InAttribute()] System.Int32 Order);

        /// <summary>
        /// Distance is a Double. The result is a VARIANT whose managed type depends on the server,
        /// so check it before casting, as with the array methods.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(23)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern System.Object Offset([global::System.Runtime.InteropServices.InAttribute()] System.Double Distance);

        /// <summary>
        /// Has no arguments and no return value; its only visible result on the managed side is an
        /// exception if the server refuses the call.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(24)]
        public virtual extern void PurgeFitData();

        /// <summary>
        /// Also has no arguments and no result; success is signalled only by the absence of an
        /// exception.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(25)]
        public virtual extern void Reverse();

        /// <summary>
        /// The runtime supplies this body. The first subscription connects a sink to the server's
        /// connection point, and each Modified notification becomes a call to the delegate.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void add_Modified([global::System.Runtime.InteropServices.InAttribute()] IAcadObjectEvents_ModifiedEventHandler handler);

        /// <summary>
        /// Unsubscribe with the same delegate that was added, because removal matches by delegate
        /// equality.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void remove_Modified([global::System.Runtime.InteropServices.InAttribute()] IAcadObjectEvents_ModifiedEventHandler handler);
    }
}
