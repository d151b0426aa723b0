namespace AutoCAD
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Runtime callable wrapper for a COM color object. ClassInterface None means no class
    /// interface is generated, so callers use the IAcadAcCmColor or AcadAcCmColor interfaces.
    /// </summary>
    [ComImport]
    [Guid("AF2B061F-DE61-421E-A4C7-9DCC77B001F4")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    public class AcadAcCmColorClass : IAcadAcCmColor, AcadAcCmColor
    {
        /// <summary>
        /// Each component is sent as a 32-bit int. Any range check is left to the COM side, which
        /// reports a failure as an HRESULT that surfaces as a COMException.
        /// </summary>
        [DispId(9), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetRGB([In] int Red, [In] int Green, [In] int Blue);
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetNames([In, MarshalAs(UnmanagedType.BStr)] string ColorName, [In, MarshalAs(UnmanagedType.BStr)] string BookName);
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Delete();
        /// <summary>
        /// The parameter order is book then color, which is the reverse of SetNames above. Swapping
        /// them by mistake still compiles, because both parameters are strings.
        /// </summary>
        [DispId(18), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetColorBookColor([MarshalAs(UnmanagedType.BStr), In] string BookName, [In, MarshalAs(UnmanagedType.BStr)] string ColorName);
    }
}
