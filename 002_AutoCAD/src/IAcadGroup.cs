/*
 * Declares the early-bound COM contract for a group of entities. A group can be enumerated,
 * indexed through its default member Item, added to with AppendItems and reduced with RemoveItems.
 * The runtime forwards each call to the server's vtable slot that matches its declaration
 * position, so the order of these declarations must match the server's and must be kept.
 */
namespace AutoCAD
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Collections;

    /// <summary>
    ///     Abstraction of the <see cref="AcadGroup"/> COM interface.
    /// </summary>
    [ComImport, Guid("6E8401D2-0722-4FFA-B1F6-F75D0EACED05"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), DefaultMember("Item")]
    public interface IAcadGroup : IAcadObject, IEnumerable
    {
        /// <summary>
        /// The server fills both out parameters as VARIANTs, and whatever the caller held in them
        /// beforehand is discarded.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x402)]
        void GetXData([In, MarshalAs(UnmanagedType.BStr)] string AppName, [MarshalAs(UnmanagedType.Struct)] out object XDataType, [MarshalAs(UnmanagedType.Struct)] out object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x403)]
        void SetXData([In, MarshalAs(UnmanagedType.Struct)] object XDataType, [In, MarshalAs(UnmanagedType.Struct)] object XDataValue);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x404)]
        void Delete();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x409)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AcadDictionary GetExtensionDictionary();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x475), TypeLibFunc((short) 0x40)]
        void Erase();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AcadEntity Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-4), TypeLibFunc((short) 0x41)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        IEnumerator GetEnumerator();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(7)]
        void Highlight([In] bool HighlightFlag);
        /// <summary>
        /// Objects is marshalled as a VARIANT, so a managed object[] arrives as a SAFEARRAY of
        /// VARIANTs. The server decides which element types it accepts.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(11)]
        void AppendItems([In, MarshalAs(UnmanagedType.Struct)] object Objects);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(12)]
        void RemoveItems([In, MarshalAs(UnmanagedType.Struct)] object Objects);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(14)]
        void Update();
    }
}
