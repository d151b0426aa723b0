/*
 * Declares two early-bound COM contracts. One is a single hyperlink whose only member is Delete;
 * the other is a hyperlink collection that is indexed, enumerated and added to with Add. Calls map
 * to vtable slots by declaration order.
 */
namespace AutoCAD
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    ///     Abstraction of the <see cref="AcadHyperlink"/> COM interface.
    /// </summary>
    [ComImport, Guid("34E826E8-2285-49A2-BAD8-903903A31BE8"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IAcadHyperlink
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
        void Delete();
    }

    /// <summary>
    ///     Abstraction of the <see cref="AcadHyperlinks"/> COM interface.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("97701BE6-4DAC-412F-A914-6F2EF110B63F"), DefaultMember("Item")]
    public interface IAcadHyperlinks : IEnumerable
    {
        /// <summary>
        /// Unlike the VARIANT-indexed Item of the other collections, Index here is a plain int, so
        /// a string key cannot be passed.
        /// </summary>
        [DispId(0), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AcadHyperlink Item([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short) 0x41), DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        IEnumerator GetEnumerator();
        /// <summary>
        /// Description and NamedLocation are optional VARIANTs. When a C# caller omits them,
        /// Type.Missing is sent, which COM sees as a missing argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AcadHyperlink Add([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, MarshalAs(UnmanagedType.Struct), Optional] object Description, [In, MarshalAs(UnmanagedType.Struct), Optional] object NamedLocation);
    }
}
