/*
 * Declares enumerations whose named integer values are exchanged with COM members, each tagged
 * with a GuidAttribute that gives it a fixed COM identity. No type here holds state or calls
 * another: code elsewhere picks a member, and the underlying int is what crosses the interop
 * boundary. A member's number, not its name, is what must stay fixed, because renumbering changes
 * the value sent. Several enumerations skip zero, repeat a value or use powers of two, which
 * affects defaults, name lookup and bitwise combination.
 */
namespace AutoCAD
{
    /// <summary>
    /// The GUID in each GuidAttribute identifies the enumeration to COM, so keep it unchanged when
    /// editing members; a different GUID makes this a different type to COM clients. Every member
    /// in this namespace has an explicit value, so inserting or reordering members never shifts
    /// another member's number.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("78A54EFD-6CC5-11D1-A2A7-080009DC639A")]
    public enum Ac3DPolylineType
    {
        
        /// <summary>
        /// acSimple3DPoly is 0, so a zero-initialized field or default(Ac3DPolylineType) reads as
        /// this member.
        /// </summary>
        acSimple3DPoly = 0,
        
        acQuadSpline3DPoly = 1,
        
        acCubicSpline3DPoly = 2,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A539AB-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcARXDemandLoad
    {
        
        acDemanLoadDisable = 0,
        
        acDemandLoadOnObjectDetect = 1,
        
        acDemandLoadCmdInvoke = 2,
    }
    
    /// <summary>
    /// acPaperSpace holds 0, so an unassigned AcActiveSpace field or default(AcActiveSpace) means
    /// paper space, not model space.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("78A5398E-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcActiveSpace
    {
        
        acPaperSpace = 0,
        
        acModelSpace = 1,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("6C0BAF17-4352-11D2-B695-0060B087E235")]
    public enum AcAlignmentPointAcquisition
    {
        
        acAlignPntAcquisitionAutomatic = 0,
        
        acAlignPntAcquisitionShiftToAcquire = 1,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A539A2-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcAngleUnits
    {
        
        acDegrees = 0,
        
        acDegreeMinuteSeconds = 1,
        
        acGrads = 2,
        
        acRadians = 3,
    }
    
    /// <summary>
    /// Apart from acAttributeModeNormal (0), the members are distinct powers of two, so they can be
    /// combined with bitwise OR. For example, acAttributeModeInvisible | acAttributeModeVerify
    /// gives 1 | 4 = 5, which names no member; because the type has no FlagsAttribute, ToString
    /// prints 5. Test a single mode with (mode &amp; acAttributeModeVerify) != 0 rather than ==.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("78A53995-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcAttributeMode
    {
        
        acAttributeModeNormal = 0,
        
        acAttributeModeInvisible = 1,
        
        acAttributeModeConstant = 2,
        
        acAttributeModeVerify = 4,
        
        acAttributeModePreset = 8,
    }
    
    /// <summary>
    /// The underlying type is int, so a C# bool cannot be cast to this enumeration and must be
    /// mapped by hand, as in flag ? AcBoolean.acTrue : AcBoolean.acFalse.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("78A5398B-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcBoolean
    {
        
        acFalse = 0,
        
        acTrue = 1,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A539A0-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcBooleanType
    {
        
        acUnion = 0,
        
        acIntersection = 1,
        
        acSubtraction = 2,
    }
    
    /// <summary>
    /// Values run from 192 to 197 with 196 absent. (AcColorMethod)196 compiles and runs, but
    /// Enum.IsDefined returns false for it. default(AcColorMethod) is 0, which is not a named
    /// member either.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("7904356D-4920-4A78-9C96-9A0C922162A0")]
    public enum AcColorMethod
    {
        
        acColorMethodByLayer = 192,
        
        acColorMethodByBlock = 193,
        
        acColorMethodByRGB = 194,
        
        acColorMethodByACI = 195,
        
        acColorMethodForeground = 197,
    }
    
    /// <summary>
    /// acWorld is 0, so a coordinate-system field left unassigned selects acWorld.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("78A539A4-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcCoordinateSystem
    {
        
        acWorld = 0,
        
        acUCS = 1,
        
        acDisplayDCS = 2,
        
        acPaperSpaceDCS = 3,
        
        acOCS = 4,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("7A0A7E78-9730-11D1-A2AB-080009DC639A")]
    public enum AcDimCenterType
    {
        
        acCenterMark = 0,
        
        acCenterLine = 1,
        
        acCenterNone = 2,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("7A0A7E79-9730-11D1-A2AB-080009DC639A")]
    public enum AcDimFit
    {
        
        acTextAndArrows = 0,
        
        acArrowsOnly = 1,
        
        acTextOnly = 2,
        
        acBestFit = 3,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("7A0A7E7A-9730-11D1-A2AB-080009DC639A")]
    public enum AcDimFractionType
    {
        
        acHorizontal = 0,
        
        acDiagonal = 1,
        
        acNotStacked = 2,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("7A0A7E7B-9730-11D1-A2AB-080009DC639A")]
    public enum AcDimHorizontalJustification
    {
        
        acHorzCentered = 0,
        
        acFirstExtensionLine = 1,
        
        acSecondExtensionLine = 2,
        
        acOverFirstExtension = 3,
        
        acOverSecondExtension = 4,
    }
    
    /// <summary>
    /// Numbering starts at 1, so default(AcDimLUnits) is 0 and matches no member. Fields of this
    /// type need an explicit assignment, or an Enum.IsDefined check when read from outside input.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("78A539B7-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcDimLUnits
    {
        
        acDimLScientific = 1,
        
        acDimLDecimal = 2,
        
        acDimLEngineering = 3,
        
        acDimLArchitectural = 4,
        
        acDimLFractional = 5,
        
        acDimLWindowsDesktop = 6,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("7A0A7E7D-9730-11D1-A2AB-080009DC639A")]
    public enum AcDimTextMovement
    {
        
        acDimLineWithText = 0,
        
        acMoveTextAddLeader = 1,
        
        acMoveTextNoLeader = 2,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("7A0A7E7F-9730-11D1-A2AB-080009DC639A")]
    public enum AcDimToleranceJustify
    {
        
        acTolBottom = 0,
        
        acTolMiddle = 1,
        
        acTolTop = 2,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("7A0A7E7E-9730-11D1-A2AB-080009DC639A")]
    public enum AcDimToleranceMethod
    {
        
        acTolNone = 0,
        
        acTolSymmetrical = 1,
        
        acTolDeviation = 2,
        
        acTolLimits = 3,
        
        acTolBasic = 4,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("7A0A7E7C-9730-11D1-A2AB-080009DC639A")]
    public enum AcDimVerticalJustification
    {
        
        acVertCentered = 0,
        
        acAbove = 1,
        
        acOutside = 2,
        
        acJIS = 3,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A539AA-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcDragDisplayMode
    {
        
        acDragDoNotDisplay = 0,
        
        acDragDisplayOnRequest = 1,
        
        acDragDisplayAutomatically = 2,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("6C0BAF1D-4352-11D2-B695-0060B087E235")]
    public enum AcDrawingAreaSCMCommand
    {
        
        acEnter = 0,
        
        acEnableSCMOptions = 1,
        
        acEnableSCM = 2,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("6C0BAF1B-4352-11D2-B695-0060B087E235")]
    public enum AcDrawingAreaSCMDefault
    {
        
        acRepeatLastCommand = 0,
        
        acSCM = 1,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("6C0BAF1C-4352-11D2-B695-0060B087E235")]
    public enum AcDrawingAreaSCMEdit
    {
        
        acEdRepeatLastCommand = 0,
        
        acEdSCM = 1,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("6C0BAF1A-4352-11D2-B695-0060B087E235")]
    public enum AcDrawingAreaShortCutMenu
    {
        
        acNoDrawingAreaShortCutMenu = 0,
        
        acUseDefaultDrawingAreaShortCutMenu = 1,
    }
    
    /// <summary>
    /// As with AcDimLUnits, the members start at 1, so a zero-initialized AcDrawingDirection is an
    /// unnamed value rather than acLeftToRight.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("78A53993-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcDrawingDirection
    {
        
        acLeftToRight = 1,
        
        acRightToLeft = 2,
        
        acTopToBottom = 3,
        
        acBottomToTop = 4,
        
        acByStyle = 5,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A539A1-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcExtendOption
    {
        
        acExtendNone = 0,
        
        acExtendThisEntity = 1,
        
        acExtendOtherEntity = 2,
        
        acExtendBoth = 3,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("20490FFF-3C8A-4085-ABC4-612DFB8DE3D8")]
    public enum AcGradientPatternType
    {
        
        acPreDefinedGradient = 0,
        
        acUserDefinedGradient = 1,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("C22C4BE2-9CF9-4661-991B-9711A7A6B74B")]
    public enum AcHatchObjectType
    {
        
        acHatchObject = 0,
        
        acGradientObject = 1,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A5399C-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcHatchStyle
    {
        
        acHatchStyleNormal = 0,
        
        acHatchStyleOuter = 1,
        
        acHatchStyleIgnore = 2,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A53996-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcHorizontalAlignment
    {
        
        acHorizontalAlignmentLeft = 0,
        
        acHorizontalAlignmentCenter = 1,
        
        acHorizontalAlignmentRight = 2,
        
        acHorizontalAlignmentAligned = 3,
        
        acHorizontalAlignmentMiddle = 4,
        
        acHorizontalAlignmentFit = 5,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("6C0BAF18-4352-11D2-B695-0060B087E235")]
    public enum AcInsertUnitsAction
    {
        
        acInsertUnitsPrompt = 0,
        
        acInsertUnitsAutoAssign = 1,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A5398F-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcKeyboardAccelerator
    {
        
        acPreferenceClassic = 0,
        
        acPreferenceCustom = 1,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A539AE-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcKeyboardPriority
    {
        
        acKeyboardRunningObjSnap = 0,
        
        acKeyboardEntry = 1,
        
        acKeyboardEntryExceptScripts = 2,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A53994-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcLeaderType
    {
        
        acLineNoArrow = 0,
        
        acSplineNoArrow = 1,
        
        acLineWithArrow = 2,
        
        acSplineWithArrow = 3,
    }
    
    /// <summary>
    /// Only 1 and 2 are named here; 0, including default(AcLineSpacingStyle), is outside the set.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("7A0A7E75-9730-11D1-A2AB-080009DC639A")]
    public enum AcLineSpacingStyle
    {
        
        acLineSpacingStyleAtLeast = 1,
        
        acLineSpacingStyleExactly = 2,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("6C0BAF15-4352-11D2-B695-0060B087E235")]
    public enum AcLoadPalette
    {
        
        acPaletteByDrawing = 0,
        
        acPaletteBySession = 1,
    }
    
    /// <summary>
    /// Apart from acHatchLoopTypeDefault (0), the members are single bits (1, 2, 4 and 8), so they
    /// can be OR-ed together. For example, acHatchLoopTypeExternal | acHatchLoopTypePolyline is 1 |
    /// 2 = 3. With no FlagsAttribute, such a combination prints as the number 3, and checking one
    /// bit needs (loop &amp; acHatchLoopTypePolyline) != 0.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("78A5399B-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcLoopType
    {
        
        acHatchLoopTypeDefault = 0,
        
        acHatchLoopTypeExternal = 1,
        
        acHatchLoopTypePolyline = 2,
        
        acHatchLoopTypeDerived = 4,
        
        acHatchLoopTypeTextbox = 8,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A539A5-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcMeasurementUnits
    {
        
        acEnglish = 0,
        
        acMetric = 1,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A539B0-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcMenuFileType
    {
        
        acMenuFileCompiled = 0,
        
        acMenuFileSource = 1,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A539AF-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcMenuGroupType
    {
        
        acBaseMenuGroup = 0,
        
        acPartialMenuGroup = 1,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A539B1-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcMenuItemType
    {
        
        acMenuItem = 0,
        
        acMenuSeparator = 1,
        
        acMenuSubMenu = 2,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("6C0BAF14-4352-11D2-B695-0060B087E235")]
    public enum AcOleQuality
    {
        
        acOQLineArt = 0,
        
        acOQText = 1,
        
        acOQGraphics = 2,
        
        acOQPhoto = 3,
        
        acOQHighPhoto = 4,
    }
    
    /// <summary>
    /// AcOnOff and AcBoolean are distinct types with matching numbers. An explicit enum-to-enum
    /// cast works by value: (AcOnOff)AcBoolean.acTrue yields acOn, since both are 1.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("78A5398C-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcOnOff
    {
        
        acOff = 0,
        
        acOn = 1,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A5399A-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcPatternType
    {
        
        acHatchPatternTypeUserDefined = 0,
        
        acHatchPatternTypePreDefined = 1,
        
        acHatchPatternTypeCustomDefined = 2,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A53990-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcPlotOrientation
    {
        
        acPlotOrientationPortrait = 0,
        
        acPlotOrientationLandscape = 1,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("E6BE7D6A-06CF-11D2-B653-0060B087E235")]
    public enum AcPlotPaperUnits
    {
        
        acInches = 0,
        
        acMillimeters = 1,
        
        acPixels = 2,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("6C0BAF19-4352-11D2-B695-0060B087E235")]
    public enum AcPlotPolicy
    {
        
        acPolicyNamed = 0,
        
        acPolicyLegacy = 1,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("6C0BAF13-4352-11D2-B695-0060B087E235")]
    public enum AcPlotPolicyForLegacyDwgs
    {
        
        acPolicyLegacyDefault = 0,
        
        acPolicyLegacyQuery = 1,
        
        acPolicyLegacyLegacy = 2,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("6C0BAF12-4352-11D2-B695-0060B087E235")]
    public enum AcPlotPolicyForNewDwgs
    {
        
        acPolicyNewDefault = 0,
        
        acPolicyNewLegacy = 1,
    }
    
    /// <summary>
    /// The values are quarter-turn counts, not degrees: ac90degrees is 1, not 90. To map an angle
    /// that is a multiple of 90, divide by 90; for example, 270 / 90 = 3 gives ac270degrees.
    /// Casting 90 directly would give an unnamed value.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("20528646-06D2-11D2-B653-0060B087E235")]
    public enum AcPlotRotation
    {
        
        ac0degrees = 0,
        
        ac90degrees = 1,
        
        ac180degrees = 2,
        
        ac270degrees = 3,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("20528647-06D2-11D2-B653-0060B087E235")]
    public enum AcPlotType
    {
        
        acDisplay = 0,
        
        acExtents = 1,
        
        acLimits = 2,
        
        acView = 3,
        
        acWindow = 4,
        
        acLayout = 5,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A5399D-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcPolylineType
    {
        
        acSimplePoly = 0,
        
        acFitCurvePoly = 1,
        
        acQuadSplinePoly = 2,
        
        acCubicSplinePoly = 3,
    }
    
    /// <summary>
    /// The values 0, 5, 6 and 8 leave gaps, so casting 1, 2, 3, 4 or 7 produces a value that is not
    /// a named member; validate such casts with Enum.IsDefined.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("78A539A8-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcPolymeshType
    {
        
        acSimpleMesh = 0,
        
        acQuadSurfaceMesh = 5,
        
        acCubicSurfaceMesh = 6,
        
        acBezierSurfaceMesh = 8,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A539A7-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcPreviewMode
    {
        
        acPartialPreview = 0,
        
        acFullPreview = 1,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("6C0BAF11-4352-11D2-B695-0060B087E235")]
    public enum AcPrinterSpoolAlert
    {
        
        acPrinterAlwaysAlert = 0,
        
        acPrinterAlertOnce = 1,
        
        acPrinterNeverAlertLogOnce = 2,
        
        acPrinterNeverAlert = 3,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A539AD-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcProxyImage
    {
        
        acProxyNotShow = 0,
        
        acProxyShow = 1,
        
        acProxyBoundingBox = 2,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A5399F-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcRegenType
    {
        
        acActiveViewport = 0,
        
        acAllViewports = 1,
    }
    
    /// <summary>
    /// Several names share a value: ac2004_dwg, acNative and acR18_dwg are all 24; ac2000_dwg and
    /// acR15_dwg are 12; and the pairs at 13, 14, 25 and 26 alias the same way. Aliases compare
    /// equal, and a switch cannot list two aliases as separate case labels. ToString or
    /// Enum.GetName may return any one of the names sharing a value, so do not rely on the name for
    /// display or storage.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("6C0BAF10-4352-11D2-B695-0060B087E235")]
    public enum AcSaveAsType
    {
        
        /// <summary>
        /// acUnknown is -1 and no member is 0, so default(AcSaveAsType) is neither unknown nor any
        /// file type.
        /// </summary>
        acUnknown = -1,
        
        acR12_dxf = 1,
        
        acR13_dwg = 4,
        
        acR13_dxf = 5,
        
        acR14_dwg = 8,
        
        acR14_dxf = 9,
        
        ac2000_dwg = 12,
        
        ac2000_dxf = 13,
        
        ac2000_Template = 14,
        
        ac2004_dwg = 24,
        
        ac2004_dxf = 25,
        
        ac2004_Template = 26,
        
        /// <summary>
        /// Because acNative equals 24, a comparison against acNative is also true for a value
        /// stored as ac2004_dwg or acR18_dwg, and the reverse holds as well.
        /// </summary>
        acNative = 24,
        
        acR15_dwg = 12,
        
        acR15_dxf = 13,
        
        acR15_Template = 14,
        
        acR18_dwg = 24,
        
        acR18_dxf = 25,
        
        acR18_Template = 26,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("A49AF783-E8C7-4440-A3C0-CD6A1B7BD258")]
    public enum AcShadePlot
    {
        
        acShadePlotAsDisplayed = 0,
        
        acShadePlotWireframe = 1,
        
        acShadePlotHidden = 2,
        
        acShadePlotRendered = 3,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A539AC-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcTextFontStyle
    {
        
        acFontRegular = 0,
        
        acFontItalic = 1,
        
        acFontBold = 2,
        
        acFontBoldItalic = 3,
    }
    
    /// <summary>
    /// The two members are bits 2 and 4, so both together are 2 | 4 = 6, and neither is 0. Neither
    /// 0 nor 6 names a member, and without FlagsAttribute each prints as a bare number. Test each
    /// flag with a bitwise AND.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("78A53998-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcTextGenerationFlag
    {
        
        acTextFlagBackward = 2,
        
        acTextFlagUpsideDown = 4,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A539B3-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcToolbarDockStatus
    {
        
        acToolbarDockTop = 0,
        
        acToolbarDockBottom = 1,
        
        acToolbarDockLeft = 2,
        
        acToolbarDockRight = 3,
        
        acToolbarFloating = 4,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A539B2-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcToolbarItemType
    {
        
        acToolbarButton = 0,
        
        acToolbarSeparator = 1,
        
        acToolbarControl = 2,
        
        acToolbarFlyout = 3,
    }
    
    /// <summary>
    /// 0 is missing: the members are -1 and then 1 through 5.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("78A539A3-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcUnits
    {
        
        /// <summary>
        /// Because acDefaultUnits is -1 rather than 0, a zero-initialized AcUnits field is not
        /// acDefaultUnits and must be set explicitly to mean it.
        /// </summary>
        acDefaultUnits = -1,
        
        acScientific = 1,
        
        acDecimal = 2,
        
        acEngineering = 3,
        
        acArchitectural = 4,
        
        acFractional = 5,
    }
    
    [System.Runtime.InteropServices.GuidAttribute("78A53997-6CC5-11D1-A2A7-080009DC639A")]
    public enum AcVerticalAlignment
    {
        
        acVerticalAlignmentBaseline = 0,
        
        acVerticalAlignmentBottom = 1,
        
        acVerticalAlignmentMiddle = 2,
        
        acVerticalAlignmentTop = 3,
    }
    
    /// <summary>
    /// The members start at 1, so default(AcWindowState) is 0, which matches none of acNorm, acMin
    /// or acMax. Check values received from elsewhere before switching on them if an unnamed value
    /// must be handled.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("85EFA4E4-AE34-11D1-A2E5-0060B06B2D46")]
    public enum AcWindowState
    {
        
        acNorm = 1,
        
        acMin = 2,
        
        acMax = 3,
    }
}
