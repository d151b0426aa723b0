/*
 * Wraps a COM group object. The runtime forwards each extern method to the COM side, using the
 * marshalling its attributes declare. The class is enumerable through Item and the new-enum
 * GetEnumerator. It is also an event source: ComSourceInterfaces lets add_Modified and
 * remove_Modified attach managed handlers to the object's Modified notifications. AppendItems and
 * RemoveItems receive their whole argument as a single VARIANT.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AutoCAD
{
	/// <summary>
	/// The source-interface string is a null-separated list closed by a double null. It names the
	/// events interface whose Modified calls reach the handlers registered below.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("EF4A5D29-39FA-49c6-B7D3-F2D2D0423245")]
	[ComImport()]
	[ComSourceInterfaces("AutoCAD.IAcadObjectEvents\0\0")]
	[DefaultMember("Item")]
	public class AcadGroupClass : IAcadGroup, AcadGroup, IAcadObjectEvents_Event, System.Collections.IEnumerable
	{
		/// <summary>
		/// Both outputs come back as VARIANTs and surface as plain object values, holding whatever
		/// arrays or values the COM side places in them.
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
		/// TypeLibFunc 64 is the hidden flag, so type-library browsers omit this member, but it
		/// stays callable.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(((short)(64)))]
		[DispId(1141)]
		public virtual new extern void Erase();

		/// <summary>
		/// Default member with DispId 0. The returned interface is typed as AcadEntity rather than
		/// AcadGroup.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0)]
		[return:MarshalAs(UnmanagedType.Interface)]
		public virtual new extern AcadEntity Item([In, MarshalAs(UnmanagedType.Struct)] object Index);

		[DispId(-4)]
		[return:MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		[TypeLibFunc(((short)(65)))]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual new extern System.Collections.IEnumerator GetEnumerator();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(7)]
		public virtual new extern void Highlight ( [In] bool HighlightFlag );

		/// <summary>
		/// Objects is marshalled as one VARIANT, so a managed array is converted to a SAFEARRAY
		/// before the COM side sees it.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(11)]
		public virtual new extern void AppendItems ( [In, MarshalAs(UnmanagedType.Struct)] object Objects );

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(12)]
		public virtual new extern void RemoveItems ( [In, MarshalAs(UnmanagedType.Struct)] object Objects );

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(14)]
		public virtual new extern void Update();

		/// <summary>
		/// Runtime-implemented event accessor. The CLR connects the handler to the COM connection
		/// point, and the handler keeps receiving Modified callbacks until it is passed to
		/// remove_Modified.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void add_Modified([In] IAcadObjectEvents_ModifiedEventHandler handler);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void remove_Modified([In] IAcadObjectEvents_ModifiedEventHandler handler);
	}
}
