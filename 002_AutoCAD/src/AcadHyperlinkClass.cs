/*
 * Exposes a COM-imported hyperlink coclass whose one declared member, Delete, the runtime forwards
 * to the COM object with no managed body.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace AutoCAD
{
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("1855F960-0154-4256-9FF7-7650FF50538F")]
	[ComImport()]
	public class AcadHyperlinkClass : IAcadHyperlink, AcadHyperlink
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(4)]
		public virtual new extern void Delete();
	}
}
