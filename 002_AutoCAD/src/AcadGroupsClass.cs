/*
 * Wraps the COM collection of groups, with every extern member forwarded by the runtime to the COM
 * object. Item and the new-enum GetEnumerator give indexed and foreach access, and Add creates a
 * group from a BSTR name. Add and Item both return the AcadGroup interface, so their results can
 * be used with the group wrapper's members. The collection raises Modified through the same
 * runtime-implemented event accessors as the group itself.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AutoCAD
{
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("FE4228BB-8F46-41cb-BC39-6A2061A60EF2")]
	[ComImport()]
	[ComSourceInterfaces("AutoCAD.IAcadObjectEvents\0\0")]
	[DefaultMember("Item")]
	public class AcadGroupsClass : IAcadGroups, AcadGroups, IAcadObjectEvents_Event, System.Collections.IEnumerable
	{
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

		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(((short)(64)))]
		[DispId(1141)]
		public virtual new extern void Erase();

		/// <summary>
		/// DispId 0 makes Item the default member. Index is passed as a VARIANT, so its accepted
		/// types are set by the COM side.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0)]
		[return:MarshalAs(UnmanagedType.Interface)]
		public virtual new extern AcadGroup Item([In, MarshalAs(UnmanagedType.Struct)] object Index);

		/// <summary>
		/// The custom marshaler turns the COM IEnumVARIANT into a managed IEnumerator. TypeLibFunc
		/// 65 marks the member restricted and hidden.
		/// </summary>
		[DispId(-4)]
		[return:MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		[TypeLibFunc(((short)(65)))]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual new extern System.Collections.IEnumerator GetEnumerator();

		/// <summary>
		/// The name is marshalled as a BSTR, and the result comes back as an interface pointer
		/// wrapped as AcadGroup.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(2)]
		[return:MarshalAs(UnmanagedType.Interface)]
		public virtual new extern AcadGroup Add ( [In, MarshalAs(UnmanagedType.BStr)] string Name );

		/// <summary>
		/// add_Modified and remove_Modified have no managed body. The runtime subscribes and
		/// unsubscribes the handler on the COM event source named by ComSourceInterfaces.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void add_Modified([In] IAcadObjectEvents_ModifiedEventHandler handler);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void remove_Modified([In] IAcadObjectEvents_ModifiedEventHandler handler);
	}
}
