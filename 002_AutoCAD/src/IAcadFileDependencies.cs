/*
 * Declares the early-bound COM contract for a collection of file dependency entries. The runtime
 * forwards each call to the server's vtable slot that matches its declaration position, so the
 * members must not be reordered.
 */
namespace AutoCAD
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Collections;

    /// <summary>
    ///     Abstraction of the <see cref="AcadFileDependencies"/> COM interface.
    /// </summary>
    [ComImport, Guid("C8985250-C2A1-47B4-8928-CA81A496EB27"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), DefaultMember("Item")]
    public interface IAcadFileDependencies : IEnumerable
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AcadFileDependency Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// DispId -4 is the standard new-enumerator slot. The custom marshaler wraps the returned
        /// IEnumVARIANT as an IEnumerator, so foreach over the inherited IEnumerable works.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short) 0x41), DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        IEnumerator GetEnumerator();
        /// <summary>
        /// The int is the method's retval. A failing HRESULT throws a COMException instead of
        /// coming back as a value, and the bools marshal as VARIANT_BOOL.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        int CreateEntry([In, MarshalAs(UnmanagedType.BStr)] string Feature, [In, MarshalAs(UnmanagedType.BStr)] string FullFileName, [In] bool AffectsGraphics, [In] bool noIncrement);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
        int IndexOf([In, MarshalAs(UnmanagedType.BStr)] string Feature, [In, MarshalAs(UnmanagedType.BStr)] string FullFileName);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
        void RemoveEntry([In] int Index, [In] bool forceRemove);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        void UpdateEntry([In] int Index);
    }
}
