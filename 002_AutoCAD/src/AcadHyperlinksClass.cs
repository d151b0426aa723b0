/*
 * Wraps the COM hyperlinks collection. The runtime forwards each extern member to the COM object.
 * Item takes a plain int index rather than a VARIANT, while GetEnumerator uses the standard
 * new-enum slot and custom marshaler so the collection works with foreach. Add returns the new
 * AcadHyperlink interface, whose Delete member can later remove it.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AutoCAD
{
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("F65301D2-6C8D-42a2-9E20-50E21CD5A223")]
	[ComImport()]
	[DefaultMember("Item")]
	public class AcadHyperlinksClass : IAcadHyperlinks, AcadHyperlinks, System.Collections.IEnumerable
	{
		/// <summary>
		/// Default member with DispId 0. The index is sent as a 32-bit integer.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0)]
		[return:MarshalAs(UnmanagedType.Interface)]
		public virtual new extern AcadHyperlink Item ( [In] int Index );

		[DispId(-4)]
		[return:MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		[TypeLibFunc(((short)(65)))]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual new extern System.Collections.IEnumerator GetEnumerator();

		/// <summary>
		/// Name is required as a BSTR. Description and NamedLocation are optional VARIANTs; when a
		/// C# caller omits them, the compiler supplies Type.Missing, which marshals as a
		/// missing-argument VARIANT.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(3)]
		[return:MarshalAs(UnmanagedType.Interface)]
		public virtual new extern AcadHyperlink Add ( [In, MarshalAs(UnmanagedType.BStr)] string Name, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Description, [In, Optional, MarshalAs(UnmanagedType.Struct)] object NamedLocation );
	}
}
