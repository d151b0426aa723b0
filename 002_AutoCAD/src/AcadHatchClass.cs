/*
 * Wraps a COM hatch entity. The runtime forwards every extern member to the COM object, with
 * points, arrays and matrices passed as VARIANTs. The first block of members covers generic object
 * and entity work: extended data, copying, arraying, transforms, bounds and intersections. The
 * later block manages the pattern and boundary loops, with Evaluate as its final member. Modified
 * notifications reach managed handlers through the runtime-implemented accessors at the end.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AutoCAD
{
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("A5935BA4-F591-413d-905C-66E2F2AF0735")]
	[ComImport()]
	[ComSourceInterfaces("AutoCAD.IAcadObjectEvents\0\0")]
	public class AcadHatchClass : IAcadHatch, AcadHatch, IAcadObjectEvents_Event
	{
		/// <summary>
		/// AppName is a BSTR. Both out parameters are VARIANTs filled by the COM side and returned
		/// as object.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1026)]
		public virtual new extern void GetXData ( [In, MarshalAs(UnmanagedType.BStr)] string AppName, [Out, MarshalAs(UnmanagedType.Struct)] out object XDataType, [Out, MarshalAs(UnmanagedType.Struct)] out object XDataValue );

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1027)]
		public virtual new extern void SetXData ( [In, MarshalAs(UnmanagedType.Struct)] object XDataType, [In, MarshalAs(UnmanagedType.Struct)] object XDataValue );

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1028)]
		public virtual new extern void Delete();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1033)]
		[return:MarshalAs(UnmanagedType.Interface)]
		public virtual new extern AcadDictionary GetExtensionDictionary();

		/// <summary>
		/// TypeLibFunc 64 hides this member in type-library browsers without making it uncallable.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(((short)(64)))]
		[DispId(1141)]
		public virtual new extern void Erase();

		/// <summary>
		/// CenterPoint goes across as a VARIANT, and the result comes back as a VARIANT surfaced as
		/// object. Callers therefore cast it to the array type the COM side actually returns.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1285)]
		[return:MarshalAs(UnmanagedType.Struct)]
		public virtual new extern object ArrayPolar ( [In] int NumberOfObjects, [In] double AngleToFill, [In, MarshalAs(UnmanagedType.Struct)] object CenterPoint );

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1286)]
		[return:MarshalAs(UnmanagedType.Struct)]
		public virtual new extern object ArrayRectangular ( [In] int NumberOfRows, [In] int NumberOfColumns, [In] int NumberOfLevels, [In] double DistBetweenRows, [In] double DistBetweenCols, [In] double DistBetweenLevels );

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1287)]
		public virtual new extern void Highlight ( [In] bool HighlightFlag );

		/// <summary>
		/// Copy, Mirror and Mirror3D marshal their result as IDispatch. The caller receives a
		/// late-bound object and must cast or use dynamic to reach its members.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1288)]
		[return:MarshalAs(UnmanagedType.IDispatch)]
		public virtual new extern object Copy();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1289)]
		public virtual new extern void Move ( [In, MarshalAs(UnmanagedType.Struct)] object FromPoint, [In, MarshalAs(UnmanagedType.Struct)] object ToPoint );

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1290)]
		public virtual new extern void Rotate ( [In, MarshalAs(UnmanagedType.Struct)] object BasePoint, [In] double RotationAngle );

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1291)]
		public virtual new extern void Rotate3D ( [In, MarshalAs(UnmanagedType.Struct)] object Point1, [In, MarshalAs(UnmanagedType.Struct)] object Point2, [In] double RotationAngle );

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1292)]
		[return:MarshalAs(UnmanagedType.IDispatch)]
		public virtual new extern object Mirror ( [In, MarshalAs(UnmanagedType.Struct)] object Point1, [In, MarshalAs(UnmanagedType.Struct)] object Point2 );

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1293)]
		[return:MarshalAs(UnmanagedType.IDispatch)]
		public virtual new extern object Mirror3D ( [In, MarshalAs(UnmanagedType.Struct)] object Point1, [In, MarshalAs(UnmanagedType.Struct)] object Point2, [In, MarshalAs(UnmanagedType.Struct)] object point3 );

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1294)]
		public virtual new extern void ScaleEntity ( [In, MarshalAs(UnmanagedType.Struct)] object BasePoint, [In] double ScaleFactor );

		/// <summary>
		/// The matrix travels as one VARIANT, so a managed two-dimensional array is converted to a
		/// SAFEARRAY on the way in.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1295)]
		public virtual new extern void TransformBy ( [In, MarshalAs(UnmanagedType.Struct)] object TransformationMatrix );

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1296)]
		public virtual new extern void Update();

		/// <summary>
		/// MinPoint and MaxPoint are filled by the COM side. Each arrives as an object holding the
		/// VARIANT content it returned.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1297)]
		public virtual new extern void GetBoundingBox ( [Out, MarshalAs(UnmanagedType.Struct)] out object MinPoint, [Out, MarshalAs(UnmanagedType.Struct)] out object MaxPoint );

		/// <summary>
		/// IntersectObject is marshalled as IDispatch, so any COM-visible object can be passed. The
		/// option enum is sent as its underlying integer.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1298)]
		[return:MarshalAs(UnmanagedType.Struct)]
		public virtual new extern object IntersectWith ( [In, MarshalAs(UnmanagedType.IDispatch)] object IntersectObject, [In] AcExtendOption option );

		/// <summary>
		/// PatternType is a plain integer and PatternName a BSTR. Which values are valid is decided
		/// on the COM side, not here.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(13)]
		public virtual new extern void SetPattern ( [In] int PatternType, [In, MarshalAs(UnmanagedType.BStr)] string PatternName );

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(14)]
		public virtual new extern void AppendOuterLoop ( [In, MarshalAs(UnmanagedType.Struct)] object ObjectArray );

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(15)]
		public virtual new extern void AppendInnerLoop ( [In, MarshalAs(UnmanagedType.Struct)] object ObjectArray );

		/// <summary>
		/// LoopType is marshalled as its enum value, and ObjectArray is a single VARIANT holding
		/// the boundary objects.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(16)]
		public virtual new extern void InsertLoopAt ( [In] int Index, [In] AcLoopType LoopType, [In, MarshalAs(UnmanagedType.Struct)] object ObjectArray );

		/// <summary>
		/// Index selects the loop. The objects come back through an out VARIANT surfaced as object.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(17)]
		public virtual new extern void GetLoopAt ( [In] int Index, [Out, MarshalAs(UnmanagedType.Struct)] out object ObjectArray );

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(18)]
		public virtual new extern void Evaluate();

		/// <summary>
		/// Runtime-implemented event accessors. The CLR hooks the handler to the COM connection
		/// point, and remove_Modified detaches it again.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void add_Modified([In] IAcadObjectEvents_ModifiedEventHandler handler);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void remove_Modified([In] IAcadObjectEvents_ModifiedEventHandler handler);
	}
}
