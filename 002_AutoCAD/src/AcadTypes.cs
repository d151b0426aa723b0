/*
 * Declares the AutoCAD interface types and one enum that other code can name. Interfaces that
 * carry both ComImport and CoClass can be created in C# with new, which instantiates the named
 * class, and their Guid gives them a COM identity. The rest are ordinary .NET interfaces with no
 * members, related only through inheritance.
 */
using System.Runtime.InteropServices;
namespace AutoCAD {
   /// <summary>
   /// The interfaces and coclass interfaces that the wrappers implement, return or take, with only
   /// the members the build needs. A coclass interface shares its default interface's GUID; where
   /// no file gives the GUID, the interface is declared without one and is not a COM import.
   /// </summary>
   public interface IAcadObject { }
   public interface IAcadEntity : IAcadObject { }
   public interface IAcadSolid : IAcadEntity { }
   public interface IAcadSpline : IAcadEntity { }
   public interface IAcad3DSolid : IAcadEntity { }
   public interface IAcadSummaryInfo { }
   public interface IAcadApplication { }
   public interface IAcadAcCmColor { }

   public interface AcadObject : IAcadObject { }
   public interface AcadEntity : IAcadEntity { }
   /// <summary>
   /// CoClass without ComImport, as on the solid, spline, 3D solid, summary, application and color
   /// interfaces, records the class link but does not let C# code write new on the interface.
   /// </summary>
   [CoClass(typeof(AcadSolidClass))]
   public interface AcadSolid : IAcadSolid, IAcadObjectEvents_Event { }
   [CoClass(typeof(AcadSplineClass))]
   public interface AcadSpline : IAcadSpline, IAcadObjectEvents_Event { }
   [CoClass(typeof(Acad3DSolidClass))]
   public interface Acad3DSolid : IAcad3DSolid, IAcadObjectEvents_Event { }
   [CoClass(typeof(AcadSummaryInfoClass))]
   public interface AcadSummaryInfo : IAcadSummaryInfo { }
   [CoClass(typeof(AcadApplicationClass))]
   public interface AcadApplication : IAcadApplication, _DAcadApplicationEvents_Event { }
   [CoClass(typeof(AcadAcCmColorClass))]
   public interface AcadAcCmColor : IAcadAcCmColor { }
   [ComImport, Guid("6E8401D2-0722-4FFA-B1F6-F75D0EACED05"), CoClass(typeof(AcadGroupClass))]
   public interface AcadGroup : IAcadGroup, IAcadObjectEvents_Event { }
   [ComImport, Guid("CC54AEA3-CBEB-4A72-BEFD-41D2CDDD96B3"), CoClass(typeof(AcadGroupsClass))]
   public interface AcadGroups : IAcadGroups, IAcadObjectEvents_Event { }
   [ComImport, Guid("37E8D218-CE9E-4AD1-A1DB-B19A032EBED0"), CoClass(typeof(AcadHatchClass))]
   public interface AcadHatch : IAcadHatch, IAcadObjectEvents_Event { }
   [ComImport, Guid("34E826E8-2285-49A2-BAD8-903903A31BE8"), CoClass(typeof(AcadHyperlinkClass))]
   public interface AcadHyperlink : IAcadHyperlink { }
   [ComImport, Guid("97701BE6-4DAC-412F-A914-6F2EF110B63F"), CoClass(typeof(AcadHyperlinksClass))]
   public interface AcadHyperlinks : IAcadHyperlinks { }
   [ComImport, Guid("C8985250-C2A1-47B4-8928-CA81A496EB27"), CoClass(typeof(AcadFileDependenciesClass))]
   public interface AcadFileDependencies : IAcadFileDependencies { }
   /// <summary>
   /// These have no base interface, no members and no COM attributes, so any class can implement
   /// them.
   /// </summary>
   public interface AcadFileDependency { }
   public interface AcadDictionary { }
   public interface AcadMenuGroup { }
   public interface AcadState { }
   public interface AcadRegion { }
   public interface AcadPopupMenu { }
   public interface AcadSelectionSet { }

   /// <summary>
   /// Members are pinned to 0, 1 and 2, so casting between this enum and int gives exactly these
   /// numbers in both directions.
   /// </summary>
   public enum AcZoomScaleType {
      acZoomScaledAbsolute = 0,
      acZoomScaledRelative = 1,
      acZoomScaledRelativePSpace = 2
   }
}
