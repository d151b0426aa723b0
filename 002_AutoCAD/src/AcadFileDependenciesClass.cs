/*
 * Declares a COM-imported coclass with no managed method bodies. The runtime forwards each extern
 * call to the underlying COM object, marshalling strings as BSTR, object arguments as VARIANT and
 * interface results back to managed types. Item and GetEnumerator give indexed and foreach access
 * to the entries. The other methods pass string pairs, integer indexes and flags across unchanged.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AutoCAD
{
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("46F375E5-2D7E-4c5a-9438-222713012BDC")]
	[ComImport()]
	[DefaultMember("Item")]
	public class AcadFileDependenciesClass : IAcadFileDependencies, AcadFileDependencies, System.Collections.IEnumerable
	{
		/// <summary>
		/// DispId 0 makes this the default member, so late-bound callers can index the collection
		/// directly. Index travels as a VARIANT, so its type is whatever the COM side accepts.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0)] 
		[return:MarshalAs(UnmanagedType.Interface)]
		public virtual new extern AcadFileDependency Item([In, MarshalAs(UnmanagedType.Struct)] object Index);

		/// <summary>
		/// DispId -4 is the standard new-enum slot. The custom marshaler wraps the returned
		/// IEnumVARIANT as an IEnumerator so foreach works. TypeLibFunc 65 combines the restricted
		/// and hidden flags.
		/// </summary>
		[TypeLibFunc(((short)(65)))]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-4)]
		[return:MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		public virtual new extern System.Collections.IEnumerator GetEnumerator();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(3)] 
		public virtual new extern int CreateEntry ( [In, MarshalAs(UnmanagedType.BStr)] string Feature, [In, MarshalAs(UnmanagedType.BStr)] string FullFileName, [In] bool AffectsGraphics, [In] bool noIncrement );

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(4)] 
		public virtual new extern int IndexOf ( [In, MarshalAs(UnmanagedType.BStr)] string Feature, [In, MarshalAs(UnmanagedType.BStr)] string FullFileName );

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(5)] 
		public virtual new extern void RemoveEntry ( [In] int Index, [In] bool forceRemove );

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(6)] 
		public virtual new extern void UpdateEntry ( [In] int Index );
	}
}
