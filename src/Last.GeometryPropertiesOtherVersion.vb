' Holds the geometric state of a Last as plain auto-implemented properties with no logic of their
' own. The values include NURBS control curves and arcs, lists of cross-section curves, Brep,
' Surface and SubD bodies, RadialDimension and LinearDimension annotations, and many String and
' Guid properties whose names often share stems with the geometry ones. Because Last is Partial,
' these members join a single type, so any code in that type reads and writes them directly. No
' property is initialized here: each reference-typed value starts as Nothing, and each Arc or Guid
' starts as its structure's default until something assigns it.
Imports Rhino.Geometry

Partial Public Class Last

    ''' <summary>
    ''' NurbsCurve is a class, so these properties store a reference. Changing a curve obtained from
    ''' one of them, for example with Transform, also changes the curve the Last holds.
    ''' </summary>
    Public Property CTlaxy As NurbsCurve
    Public Property TmaxyArcCurve As NurbsCurve
    Public Property TlaxyArcCurve As NurbsCurve
    Public Property HeelSeatCurve As NurbsCurve
    ''' <summary>
    ''' Rhino.Geometry.Arc is a structure, so reading one of these properties yields a copy. To
    ''' change a stored arc, edit a local copy and assign it back to the property. Until assigned,
    ''' each arc holds the default Arc value, which is not a valid arc.
    ''' </summary>
    Public Property PointedToeArcMedial As Arc
    Public Property CLTWSquareToeArcMedialPosterior As Arc
    Public Property C1CSquareToeArcLateralPosterior As Arc
    'Control curves for Brep Loading.  These will be converted into SubDs
    Public Property CCL As NurbsCurve
    ''' <summary>
    ''' CCLID, CBLID and CHAID further down are separate Guid properties. Nothing in these
    ''' declarations links an id to its curve, so replacing CCL, CBL or CHA leaves the matching id
    ''' as it was.
    ''' </summary>
    Public Property CBL As NurbsCurve
    Public Property CHA As NurbsCurve


    'Control Curves for Curve Morphing Transforms.  
    Public Property CLbcxz As NurbsCurve
    ''' <summary>
    ''' These curves are independent of CLbcxzID, CLTPxzID and CDpxzID below. Setting a curve does
    ''' not set or check its id.
    ''' </summary>
    Public Property CLTPxz As NurbsCurve
    Public Property CDpxz As NurbsCurve

    'Last Cross Sections.
    'These are used for controlling cross section shapes 
    'of the Toe Box, Heel, and Arch Regions.
    Public Property CHCrossSections As List(Of NurbsCurve)
    ''' <summary>
    ''' Each list starts as Nothing, not as an empty list. Code must assign a New List(Of
    ''' NurbsCurve) before calling Add, and reading Count or looping over an unassigned list throws
    ''' a NullReferenceException.
    ''' </summary>
    Public Property CACrossSections As List(Of NurbsCurve)
    Public Property TmCSCrossSections As List(Of NurbsCurve)
    Public Property TlCSCrossSections As List(Of NurbsCurve)
    Public Property MmCSCrossSections As List(Of NurbsCurve)
    Public Property MlCSCrossSections As List(Of NurbsCurve)
    Public Property TCSFCrossSections As List(Of NurbsCurve)

    ''' <summary>
    ''' These String properties enforce no format or content. Each defaults to Nothing, so code that
    ''' compares, splits or parses them must handle Nothing first.
    ''' </summary>
    Public Property CLbString As String
    Public Property CLbfString As String
    Public Property CLTWString As String
    Public Property CLBWString As String
    Public Property CLtString As String
    Public Property CDpString As String
    Public Property CDpExtendedString As String
    Public Property CHpString As String
    Public Property CHmString As String
    Public Property CHlString As String
    Public Property CAmString As String
    Public Property CAlString As String
    ''' <summary>
    ''' The extension strings are separate from the extension Guid properties further down, such as
    ''' CHmExtensionID. Writing one does not update the other.
    ''' </summary>
    Public Property CHmExtensionString As String
    Public Property CHlExtensionString As String
    Public Property CAmExtensionString As String
    Public Property CAlExtensionString As String
    Public Property CHbString As String
    Public Property CBGmString As String
    Public Property CBGlString As String
    Public Property CBGpString As String
    Public Property CLHGString As String
    Public Property CSHGString As String
    Public Property CIGmString As String
    Public Property CIGlString As String
    Public Property CIGpString As String
    Public Property CWGmString As String
    Public Property CWGlString As String
    Public Property CWGpString As String
    Public Property CW2GString As String
    Public Property CA2GmString As String
    Public Property CA2GlString As String
    Public Property CA2GpString As String
    Public Property MmCSString As String
    Public Property MlCSString As String
    Public Property TmCSString As String
    Public Property TlCSString As String
    Public Property TCSFString As String
    Public Property CIGldsString As String
    Public Property CW2GmdiString As String
    Public Property CAStString As String
    Public Property CHmAString As String
    Public Property CHlAString As String
    Public Property CAmAString As String
    Public Property CAlAString As String
    Public Property CHpExtensionString As String
    Public Property CDpExtensionString As String

    'CAST = Central Arch Support Translation
    'This is for the translation of everything caudal to the CLa line to touch the vertex of either CHm or CAm (whichever pops closest to the tangency line as the user adjusts it).
    'Therefore the A-line will necessarily be as thin as possible while also providing support for everything up until the talus of the CT/CoC of the input last.
    Public Property CAStID As Guid
    'These are for the strings on the last of the rigid arch brackets needed to support tangency at CAam and CAal.
    'Basically just the lines needed to see that they're rigid arch brackets (provide rigid support between everything at or anterior to the line and the talus region).
    Public Property CHmAID As Guid
    ''' <summary>
    ''' Guid is a structure, so an unassigned id property is never Nothing. An IsNothing test cannot
    ''' tell an id that was never set from one that was.
    ''' </summary>
    Public Property CHlAID As Guid
    Public Property CAmAID As Guid
    Public Property CAlAID As Guid
    Public Property CHpExtensionID As Guid
    Public Property CDpExtensionID As Guid
    Public Property CHmExtensionID As Guid
    Public Property CHlExtensionID As Guid
    Public Property CAmExtensionID As Guid
    Public Property CAlExtensionID As Guid

    ''' <summary>
    ''' CLbID, CLbmID and CLblID are three distinct ids. Only CLbString holds text for this group,
    ''' and nothing here derives one value from another.
    ''' </summary>
    Public Property CLbID As Guid
    Public Property CLbmID As Guid
    Public Property CLblID As Guid
    Public Property CLbfID As Guid
    Public Property CLtID As Guid
    Public Property CDpID As Guid
    Public Property CHpID As Guid
    Public Property CHmID As Guid
    Public Property CHlID As Guid
    ''' <summary>
    ''' CHJoinedID, CHID and the per-part ids CHmID and CHlID are all settable on their own.
    ''' Whatever joined result they identify, consistency between the parts and the joined id rests
    ''' on the code that assigns them.
    ''' </summary>
    Public Property CHJoinedID As Guid
    Public Property CHID As Guid
    Public Property CHbID As Guid
    Public Property CAmID As Guid
    Public Property CAlID As Guid
    Public Property CAJoinedID As Guid
    Public Property CAID As Guid
    Public Property CBGID As Guid
    Public Property CBGmID As Guid
    Public Property CBGlID As Guid
    Public Property CBGpID As Guid
    Public Property CLHGID As Guid
    Public Property CSHGID As Guid
    Public Property CAGID As Guid
    Public Property CAGmID As Guid
    Public Property CAGlID As Guid
    Public Property CAGpID As Guid
    Public Property CIGID As Guid
    Public Property CIGmID As Guid
    Public Property CIGlID As Guid
    Public Property CIGpID As Guid
    Public Property CWGID As Guid
    Public Property CWGmID As Guid
    Public Property CWGlID As Guid
    Public Property CWGpID As Guid
    Public Property CW2GID As Guid
    Public Property CW2GmID As Guid
    Public Property CW2GlID As Guid
    Public Property CW2GpID As Guid
    Public Property CHGID As Guid
    Public Property CHGpID As Guid
    Public Property CA1GID As Guid
    Public Property CA1GpID As Guid
    Public Property CA2GID As Guid
    Public Property CA2GmID As Guid
    Public Property CA2GlID As Guid
    Public Property CA2GpID As Guid
    Public Property CLTWID As Guid
    Public Property CLBWID As Guid
    Public Property C1CID As Guid
    Public Property C1CmID As Guid
    Public Property C1ClID As Guid
    Public Property CLTWmID As Guid
    Public Property CLTWlID As Guid
    Public Property CLBWmID As Guid
    Public Property CLBWlID As Guid
    Public Property MmCSID As Guid
    Public Property MlCSID As Guid
    Public Property TmCSID As Guid
    Public Property TlCSID As Guid
    Public Property TaCSID As Guid
    Public Property BCmID As Guid
    Public Property BClID As Guid
    Public Property TCSFID As Guid
    Public Property CCLID As Guid
    Public Property CBLID As Guid
    Public Property CHAID As Guid
    Public Property CLbcxzID As Guid
    Public Property CLTPxzID As Guid
    Public Property CDpxzID As Guid

    ''' <summary>
    ''' ChopToeBox is a Brep, while DChopToeDistance and DChopToeAngle at the end are dimension
    ''' annotations. The three are stored independently.
    ''' </summary>
    Public Property ChopToeBox As Brep

    Public Property ThymbolHeadForClearanceCheckBrep As Brep
    Public Property ThongHoleCylinder As Brep
    Public Property ThongGrooveCuttingBox As Brep
    Public Property BLNoTopOrBottom As Brep
    Public Property BAW As Brep
    Public Property BAT As Brep
    ''' <summary>
    ''' Each String beside a Brep, such as BATString next to BAT or BLVString next to BLV, is a
    ''' separate property. Assigning the Brep does not refresh the string, and assigning the string
    ''' does not rebuild the Brep.
    ''' </summary>
    Public Property BATString As String
    Public Property BLS As Brep
    Public Property BLSNoTop As Brep
    Public Property BLSNoTopNoAnkle As Brep
    Public Property BLSNoTopWithAnkle As Brep
    Public Property BLTC As Brep
    Public Property BLCW As Brep
    Public Property BLV As Brep
    Public Property BLVString As String
    Public Property BLVTrimmedByOrthotic As Brep
    Public Property BLI As Brep
    Public Property BLH As Brep
    Public Property BLHTrimmedByOrthotic As Brep
    Public Property BLTA As Brep
    Public Property BLBW As Brep
    Public Property BLTWUncut As Brep
    Public Property BLTWUncutExtended As Brep
    Public Property BLTW As Brep
    Public Property BLCl As Brep
    Public Property BLCm As Brep
    Public Property BLCt As Brep
    Public Property BLTWTrimmedByOrthotic As Brep
    Public Property BLB As Brep
    Public Property BLBString As String
    ''' <summary>
    ''' Surface is the abstract RhinoCommon base class, so BLBSurface and BLTUntrimmedInitialSurface
    ''' can hold any derived surface, such as a NurbsSurface. Code that needs NURBS-specific members
    ''' must cast or convert first.
    ''' </summary>
    Public Property BLBSurface As Surface
    Public Property BLBPatched As Brep
    Public Property BLBPatchedString As String
    Public Property BLBPatchedUntwisted As Brep
    Public Property BLT As Brep
    Public Property BLTString As String
    Public Property BLTUntrimmedInitialSurface As Surface
    ''' <summary>
    ''' The SubD, crease-retained SubD, Brep and String forms of each body (for example BLSubD,
    ''' BLCreaseRetainedSubD, BLSubDBrep and BLSubDString) are independent properties. Assigning one
    ''' leaves the others holding whatever they held before.
    ''' </summary>
    Public Property BLSubD As SubD
    Public Property BLSubDString As String
    Public Property BLTempSubDBottomDroppedExact As SubD
    Public Property BLTempSubDBottomDroppedOffset As SubD
    Public Property BLTempSubDBottomDroppedOffsetForSupportCasing As SubD
    Public Property BLCreaseRetainedSubD As SubD
    Public Property BLIASubD As SubD
    Public Property BLIASubDString As String
    Public Property BLIACreaseRetainedSubD As SubD
    Public Property BLTrimmedByOrthoticSubD As SubD
    Public Property BLTrimmedByOrthoticSubDString As String
    Public Property BLTrimmedByOrthoticCreaseRetainedSubD As SubD
    Public Property BLIATrimmedByOrthoticSubD As SubD
    Public Property BLIATrimmedByOrthoticSubDString As String
    Public Property BLIATrimmedByOrthoticCreaseRetainedSubD As SubD
    Public Property BLSubDBrep As Brep
    Public Property BLIASubDBrep As Brep
    Public Property BLTrimmedByOrthoticSubDBrep As Brep
    Public Property BLIATrimmedByOrthoticSubDBrep As Brep
    Public Property BL As Brep
    Public Property BLString As String
    Public Property BLUntwisted As Brep
    Public Property BLIA As Brep
    Public Property BLIAString As String
    Public Property BLIAUntwisted As Brep
    Public Property BLTrimmedByOrthotic As Brep
    Public Property BLTrimmedByOrthoticString As String
    Public Property BLIATrimmedByOrthotic As Brep
    Public Property BLIATrimmedByOrthoticString As String
    Public Property BLJoinedWithBottom As Brep
    Public Property BPHM As Brep
    Public Property BCLTpExtruded As Brep
    Public Property BCLTcExtruded As Brep
    Public Property BLBWPrelim As Brep
    Public Property BLTWUncutPrelim As Brep
    Public Property BLTWUncutPrelimExtended As Brep
    ''' <summary>
    ''' These Brep ids are separate from the Brep properties above. Replacing a Brep, for example
    ''' BLS, does not change BLSID.
    ''' </summary>
    Public Property BLSID As Guid
    Public Property BLTCID As Guid
    Public Property BLCWID As Guid
    Public Property BLVID As Guid
    Public Property BLIID As Guid
    Public Property BLHID As Guid
    Public Property BLBID As Guid
    Public Property BLTID As Guid
    Public Property BLSubDID As Guid
    Public Property BLIASubDID As Guid
    Public Property BLTrimmedByOrthoticSubDID As Guid
    Public Property BLIATrimmedByOrthoticSubDID As Guid
    ''' <summary>
    ''' These id strings are typed String, apart from the Guid properties BLSubDID through
    ''' BLIATrimmedByOrthoticSubDID. No conversion ties them together, so any match between a string
    ''' and its Guid is kept only by the code that writes both.
    ''' </summary>
    Public Property BLSubDIDString As String
    Public Property BLIASubDIDString As String
    Public Property BLTrimmedByOrthoticSubDIDString As String
    Public Property BLIATrimmedByOrthoticSubDIDString As String
    Public Property BLID As Guid
    Public Property BLIAID As Guid
    Public Property BLJoinedWithBottomID As Guid
    Public Property BLIATrimmedByOrthoticID As Guid
    Public Property BLTrimmedByOrthoticID As Guid
    Public Property BPHMID As Guid
    Public Property BLBFlattenedID As Guid
    Public Property BLSMedialFlattenedID As Guid
    Public Property BLSLateralFlattenedID As Guid

    ''' <summary>
    ''' RadialDimension and LinearDimension are sibling annotation classes in RhinoCommon. An
    ''' instance of one cannot be stored in a property of the other, so DHeelWidth and the DCASt
    ''' properties need LinearDimension objects while the rest need RadialDimension.
    ''' </summary>
    Public Property DFunctionalLength As RadialDimension
    Public Property DSizeIndex As RadialDimension
    Public Property DWidthIndex As RadialDimension
    Public Property DLength As RadialDimension
    Public Property DBallGirth As RadialDimension
    Public Property DInstepGirth As RadialDimension
    Public Property DWaistGirth As RadialDimension
    Public Property DArchGirth As RadialDimension
    Public Property DHeelWidth As LinearDimension
    Public Property DCAStLength As LinearDimension
    Public Property DCAStWidth As LinearDimension
    Public Property DCAStHeight As LinearDimension
    Public Property DCAStForwardOffset As LinearDimension
    Public Property DCAStMedialOffset As LinearDimension

    ''' <summary>
    ''' Both girth annotations start as Nothing like the others. Any code that reads them before
    ''' they are assigned must check for Nothing.
    ''' </summary>
    Public Property DAnkleTopGirth As RadialDimension
    Public Property DLastTopGirth As RadialDimension

    Public Property DChopToeDistance As RadialDimension
    Public Property DChopToeAngle As RadialDimension

End Class
