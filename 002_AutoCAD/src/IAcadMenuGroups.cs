/*
 * Declares a COM dual interface that lets .NET code reach a collection of menu groups: index into
 * it with Item, enumerate it, or load a menu file with Load, each call marshaled across the COM
 * boundary.
 */
namespace AutoCAD {
    using System;
    using System.Collections;
    using System.Collections.Generic;
    using System.Reflection;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The dual flags allow both vtable and late IDispatch binding, and with ComImport the Guid has
    /// to equal the interface identifier the server registers.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [ComImport]
    [Guid("2BD1943D-1F68-4C80-BFA0-3F99BF79A681")]
    [DefaultMember("Item")]
    public interface IAcadMenuGroups : IEnumerable {
        /// <summary>
        /// DispId 0 makes Item the default member; Index travels as a VARIANT, so the key type is
        /// not fixed here.
        /// </summary>
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AcadMenuGroup Item(
                    [MarshalAs(UnmanagedType.Struct)] 
                    [In()] 
                    object Index);
        
        /// <summary>
        /// DispId -4 is the standard new-enum slot; the custom marshaler wraps the returned
        /// IEnumVARIANT as an IEnumerator so foreach works.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FRestricted | TypeLibFuncFlags.FHidden)]
        [DispIdAttribute(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, Cu" +
            "stomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a" +
            "")]
        new IEnumerator GetEnumerator();
        
        /// <summary>
        /// MenuFileName goes over as a BSTR, while BaseMenu is optional and passed as a VARIANT.
        /// </summary>
        [DispIdAttribute(1610743813)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AcadMenuGroup Load(
                    [MarshalAs(UnmanagedType.BStr)] 
                    [In()] 
                    string MenuFileName, 
                    [MarshalAs(UnmanagedType.Struct)] 
                    [In()] 
                    [Optional()] 
                    object BaseMenu);
    }
}
