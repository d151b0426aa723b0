/*
 * Declares the early-bound COM contract for the collection of groups. Add takes a name and returns
 * an AcadGroup, Item retrieves one, and GetEnumerator walks them all. Calls go to vtable slots by
 * declaration position, so the order must stay as written.
 */
namespace AutoCAD
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Collections;

    /// <summary>
    ///     Abstraction of the <see cref="AcadGroups"/> COM interface.
    /// </summary>
    [ComImport, DefaultMember("Item"), Guid("CC54AEA3-CBEB-4A72-BEFD-41D2CDDD96B3"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IAcadGroups : IAcadObject, IEnumerable
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x402)]
        void GetXData([In, MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x403)]
        void SetXData([In, MarshalAs(UnmanagedType.Struct)] object XDataType, [In, MarshalAs(UnmanagedType.Struct)] object XDataValue);
        [DispId(0x404), MethodImpl(MethodImplOptions.InternalCall)]
        void Delete();
        [DispId(0x409), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AcadDictionary GetExtensionDictionary();
        [DispId(0x475), MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40)]
        void Erase();
        /// <summary>
        /// Item is the default member (DispId 0). Its VARIANT index lets the caller pass any boxed
        /// value, and the returned pointer is marshalled as the AcadGroup interface.
        /// </summary>
        [DispId(0), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AcadGroup Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short) 0x41), DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        IEnumerator GetEnumerator();
        /// <summary>
        /// Name is passed as a BSTR. A failing HRESULT from the server surfaces as a COMException
        /// rather than as a null group.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AcadGroup Add([In, MarshalAs(UnmanagedType.BStr)] string Name);
    }
}
