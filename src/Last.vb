' Holds one Last's state as auto-properties and Private fields: option flags, Double and Integer
' parameters with their Mult factors, RhinoCommon curves, Breps, SubDs and surfaces, dimensions,
' Point3d, Arc and Plane values, Strings and Guid IDs. No member runs code on get or set, so each
' value sits in its own backing field. Nothing keeps a number, its dimension, its curve, its
' String and its ID in step, so whoever changes one must refresh the others. No call order is
' enforced, and every member starts at its type's default. Serializable puts every field, backing
' fields included, into a formatter snapshot.
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.UI
Imports System.Collections.Generic
<Serializable>
Partial Public Class Last
    '######################################################################## Make Credit  ########################################################################
    '######################################################################## Morph Credit ########################################################################
    Public Property MorphCreditUsed As Boolean
    '######################################################################## Build Credit  ########################################################################
    Public Property BuildCreditUsed As Boolean
    '######################################################################## Tracking Credit ########################################################################
    Public Property TrackingCreditUsed As Boolean
    '######################################################################## Last Attributes ########################################################################
    Public Property HasBeenScultped As Boolean


    '######################################################################## Feather Edge Type ########################################################################
    Public Property FeatherEdgeType As Double
    ''' <summary>
    ''' Like every Boolean auto-property here, this starts as False on a new instance and keeps
    ''' whatever was last assigned. The setter holds no logic, so switching a flag rebuilds nothing
    ''' and touches no other member; its effect comes only from code that reads it. No combination
    ''' is checked, so any mix of True and False across these flags can be stored at once.
    ''' </summary>
    Public Property TrimLastByInsertSurface As Boolean
    Public Property MakeSubD As Boolean
    Public Property PrePartitionLast As Boolean
    ''' <summary>
    ''' TwistLastForefootWhenTwistingOrthotic and ConstrainLastBottomFromTwist below are separate
    ''' fields, and nothing stops both from being True together. The code that reads them has to
    ''' decide how the pair combines. On a new instance both are False.
    ''' </summary>
    Public Property TwistLastForefootWhenTwistingOrthotic As Boolean

    '######################################################################## Forced Last Bottom Twists With Bottom Twists Applied To Orthotic  ########################################################################
    Public Property ConstrainLastBottomFromTwist As Boolean
    '######################################################################## AnkleSection ########################################################################
    Public Property IncludeAnkleSection As Boolean
    ''' <summary>
    ''' IncludeShapeFactorAnkleSection is stored apart from IncludeAnkleSection. Setting it True
    ''' while IncludeAnkleSection stays False is accepted as is: no setter turns the other flag on
    ''' or rejects the pairing, so any dependency between the two has to be handled where they are
    ''' read.
    ''' </summary>
    Public Property IncludeShapeFactorAnkleSection As Boolean
    ''' <summary>
    ''' IncludeChopToe is independent of ChopToeBox, ChopToeDistance and ChopToeAngle further down.
    ''' Setting it False does not set ChopToeBox to Nothing or zero the distance and angle. Those
    ''' keep their last values and are still there, unchanged, if the flag is set True again.
    ''' </summary>
    Public Property IncludeChopToe As Boolean
    '######################################################################## #GradeToeBoxHeightWithBallGirthHeight ########################################################################
    Public Property GradeToeBoxHeightWithBallGirthHeight As Boolean
    '######################################################################## LastTop ########################################################################
    Public Property ManualLastTopLength As Boolean
    '######################################################################## VampCS ########################################################################
    Public Property ManualVampCSShape As Boolean
    '######################################################################## Waist ########################################################################
    Public Property ManualWaistGirth As Boolean
    '######################################################################## Waist Curve ########################################################################
    Public Property AutoDorsalAngleAtIp As Boolean
    '######################################################################## Instep Girth ########################################################################
    Public Property ManualArchGirth As Boolean
    ''' <summary>
    ''' Changing AutoHoodDesign, ManualToeWallCurveExitAngles or ManualBallBreakPointAngle leaves
    ''' every other member exactly as it was, including the ToeWallCurveExitAngle Doubles and their
    ''' dimension objects. A number stored while a flag was True therefore survives the flag being
    ''' switched back, and nothing here clears or recalculates it.
    ''' </summary>
    Public Property AutoHoodDesign As Boolean
    Public Property ManualToeWallCurveExitAngles As Boolean
    Public Property ManualBallBreakPointAngle As Boolean
    '######################################################################## Toe Wall ########################################################################
    Public Property ToeWallParametersRelativeToToeSpring As Boolean
    '######################################################################## Arch Support ########################################################################
    Public Property Established As Boolean
    ''' <summary>
    ''' Established and ManualEstablishSelection are two unrelated fields. Setting
    ''' ManualEstablishSelection does not set Established, and returning Established to False leaves
    ''' ManualEstablishSelection as it was. NoConeSurfacing has no link to either.
    ''' </summary>
    Public Property ManualEstablishSelection As Boolean
    Public Property NoConeSurfacing As Boolean
    '######################################################################## ColorGenderAge   ########################################################################

    Public Property IsToeSeed As Boolean
    ''' <summary>
    ''' IsToeSeed and IsBodySeed are not exclusive in storage: both may be True, or both False,
    ''' which is the state of a new instance. A rule that exactly one applies can only be kept by
    ''' the code that assigns them.
    ''' </summary>
    Public Property IsBodySeed As Boolean
    Public Property ManualWedgeAngle As Boolean
    '######################################################################## Left Or Right Foot ########################################################################

    Public Property IsLeft As Boolean

    '######################################################################## SurfaceDirectionsSwapped ########################################################################
    Public Property BLISurfaceDirectionsSwapped As Boolean
    ''' <summary>
    ''' The SurfaceDirectionsSwapped flags are plain fields with no tie to any Brep. Replacing BLV,
    ''' for example, does not reset BLVSurfaceDirectionsSwapped. A Serializable snapshot writes each
    ''' flag and each Brep on its own, so a restored instance carries whatever pairing was stored.
    ''' </summary>
    Public Property BLVSurfaceDirectionsSwapped As Boolean
    Public Property BLHSurfaceDirectionsSwapped As Boolean
    Public Property BLTCSurfaceDirectionsSwapped As Boolean
    '######################################################################## IncludeThongSlot ########################################################################
    Public Property IncludeThongSlot As Boolean
    ''' <summary>
    ''' SubDScripted is a flag only; it holds neither a script nor a SubD. SubDEdgeLength starts at
    ''' 0.0 and takes any Double, including negative values, NaN and infinity, because there is no
    ''' setter check. Dividing by the unset value does not throw: 100.0 / 0.0 gives
    ''' Double.PositiveInfinity, which then carries into any count or spacing computed from it.
    ''' </summary>
    Public Property SubDScripted As Boolean
    Public Property SubDEdgeLength As Double
    Public Property ManualFootPositioning As Boolean
    ''' <summary>
    ''' PatchingUSpans is an Integer that starts at 0. Code that builds a surface from it gets zero
    ''' spans on a new instance unless a value is assigned first.
    ''' PatchingUSpans is an Integer and, like QuadMeshCount, is not part of the style table.
    ''' </summary>
    Public Property PatchingUSpans As Integer
    Public Property IncludeSandal As Boolean
    ''' <summary>
    ''' LastWallsFlatteningApproach and LastBottomsFlatteningApproach are free text. Under VB's
    ''' default Option Compare Binary, = on Strings is ordinal and case-sensitive, so "ABC" does not
    ''' match "abc", and a trailing space also makes two values differ. Nothing here normalises or
    ''' validates the text when it is assigned.
    ''' </summary>
    Public Property LastWallsFlatteningApproach As String
    Public Property LastBottomsFlatteningApproach As String
    Public Property AlsoFlattenLayouts As Boolean
    Public Property AddFormMesh As Boolean
    Public Property FlattenGirthCurves As Boolean
    Public Property Creating3DUpperForm As Boolean
    Public Property MakedFlattenedFormsAndLayoutsSolid As Boolean
    ''' <summary>
    ''' QuadMeshCount, like PatchingUSpans, is an Integer. A Double assigned under Option Strict Off
    ''' goes through CInt-style conversion, so a value past Integer.MaxValue, such as 3.0E9, throws
    ''' OverflowException at the assignment rather than being clamped. VB checks integer arithmetic
    ''' by default too, so adding 1 to a stored 2147483647 also throws.
    ''' </summary>
    Public Property QuadMeshCount As Integer
    ''' <summary>
    ''' AdditionalLayerToFlatten and the three Morph strings hold whatever text is assigned. No
    ''' lookup happens at assignment, so a name that matches nothing is stored just as readily as
    ''' one that does. Resolving the text, and handling a miss, falls to the code that reads it.
    ''' </summary>
    Public Property AdditionalLayerToFlatten As String
    Public Property AdditionalLayerToMorph As String
    Public Property PatternCurveLayerToMorph As String
    Public Property ComponentLayerToMorph As String
    Public Property IncludeHangerPullHole As Boolean
    Public Property OrientFor3DPrinting As Boolean
    ''' <summary>
    ''' OrientFor3DPrinting and MirrorLeftRightForPrinting are stored apart from IsLeft and
    ''' Mirrored. Setting either one changes no geometry and no other flag, so IsLeft still reports
    ''' the side it held before.
    ''' </summary>
    Public Property MirrorLeftRightForPrinting As Boolean

    ''' <summary>
    ''' NoThimble is a Double, not a Boolean, so it takes any real value. When it is used as a
    ''' condition under Option Strict Off, VB treats 0.0 as False and every other value, 0.5 and -1
    ''' included, as True. An exact zero is therefore the only value that reads as off.
    ''' </summary>
    Public Property NoThimble As Double
    ''' <summary>
    ''' The Thymbol, screw-hole, washer, nut and groove sizes from here down are independent
    ''' Doubles, each starting at 0.0. Nothing relates a head diameter to its hole or a depth to a
    ''' thickness, so a head narrower than its hole, or a negative depth, is stored without
    ''' complaint. A circle or arc built from an unset radius of 0 is not valid in RhinoCommon
    ''' (IsValid is False), so a new instance needs these assigned before any such construction.
    ''' </summary>
    Public Property ThymbolDiameter As Double
    Public Property ThymbolDepth As Double
    Public Property ThymbolHeadDiameter As Double
    Public Property ThymbolHeadDepth As Double
    Public Property ThymbolFixingScrewHoleDiameter As Double
    Public Property ThymbolFixingScrewHoleDepth As Double
    ''' <summary>
    ''' Nothing here fixes whether a Percent member holds a value on a 0 to 100 scale or a 0 to 1
    ''' scale, and no range check rejects 150 or -5. The difference matters once the value is
    ''' applied: 25 taken as a percent of 260.0 is 65.0, while 25 taken as a fraction is 6500.0. The
    ''' stored scale must therefore match the one used by the reading code.
    ''' </summary>
    Public Property PercentDistanceFromBackOfLast As Double
    ''' <summary>
    ''' DetachableJoint and NonArticulatingLast, declared further down, are independent Booleans.
    ''' Both True, both False or any mix can be stored, and neither setter clears the other.
    ''' </summary>
    Public Property DetachableJoint As Boolean
    Public Property RailGuideEdgeLengthCommonForAllSizes As Double
    Public Property UpperWasherCavityRadius As Double
    Public Property UpperWasherCavityHeight As Double
    Public Property RailGuideLengthReduction As Double
    Public Property PercentAlongDorsalProfileOfCutPosition As Double
    Public Property PercentAlongLastBottomWidthOfCutPosition As Double
    ''' <summary>
    ''' TiltOfCutFromInstepGirthPlane is a separate field from TiltFromInstepGirthPlane and
    ''' TiltFromInstepGirthPlaneDegrees below. Writing one leaves the others as they were, so code
    ''' that needs them to agree must assign each of them.
    ''' </summary>
    Public Property TiltOfCutFromInstepGirthPlane As Double
    Public Property RailGuideClearance As Double
    Public Property MovingScrewHoleRadius As Double
    Public Property StationaryScrewHoleRadius As Double
    Public Property ThicknessAboveFasteners As Double
    Public Property ExtraGrooveDepthForScrewCavities As Double
    Public Property ExtraGrooveDepthForSquareWasher As Double
    Public Property LowerWasherCavityWidth As Double
    Public Property LowerWasherCavityHeight As Double
    Public Property NutCavityWidth As Double
    Public Property MovingScrewHoleSetBack As Double
    Public Property FilletRadMultiplier As Double
    ''' <summary>
    ''' MaxRGSF, MaxRGLSF and RGSFBackOff are Doubles starting at 0.0, with no ordering enforced. A
    ''' back-off larger than its maximum, say 3.0 against 2.0, is stored as given, and subtracting
    ''' the two then yields -1.0 rather than raising any error.
    ''' </summary>
    Public Property MaxRGSF As Double
    Public Property MaxRGLSF As Double
    Public Property RGSFBackOff As Double
    Public Property LockingScrewSpaceWithoutContact As Double
    Public Property LockGrooveWidth As Double
    Public Property LockGrooveDepth As Double
    Public Property DistFromArrowCorner As Double
    Public Property LockScrewHeadHoleDiamter As Double
    Public Property LockScrewNeckHoleDiamter As Double
    Public Property LockScrewNeckLength As Double
    Public Property MaterialWidthBeyondLockGrooveStop As Double
    Public Property MaterialWidthBeyondLockGrooveStart As Double
    Public Property RailRecess As Double
    Public Property NonArticulatingLast As Boolean
    Public Property MetalSpring As Double
    Public Property PercentAlongDorsalProfileOfAlphaCutPosition As Double
    Public Property MinThimbleClearance As Double
    ''' <summary>
    ''' TiltFromInstepGirthPlaneDegrees and TiltFromInstepGirthPlane are two backing fields with no
    ''' conversion between them. .NET Math trigonometry takes radians, so if the Degrees member
    ''' holds 15, passing it straight to Math.Sin gives the sine of 15 radians, about 0.650, instead
    ''' of about 0.259 for 15 degrees. RhinoMath.ToRadians(15) gives about 0.2618. The same applies
    ''' to the other Degrees and plain pairs below.
    ''' </summary>
    Public Property TiltFromInstepGirthPlaneDegrees As Double
    Public Property TiltFromInstepGirthPlane As Double
    Public Property TiltFromWedgeAngleDegrees As Double
    Public Property TiltFromWedgeAnglePerp As Double
    Public Property AlphaCutTiltFromMainPlaneDegrees As Double
    Public Property AlphaCutTiltFromMainPlane As Double
    ''' <summary>
    ''' PercentDistanceOfRotationCenterFromBottom and DistanceOfRotationCenterFromBottom have
    ''' separate backing fields. If the distance is meant to follow from the percent, nothing here
    ''' does that arithmetic. With a 50.0 reference height, 40 on a 0 to 100 scale means 20.0, yet
    ''' assigning 40 leaves DistanceOfRotationCenterFromBottom at its earlier value.
    ''' </summary>
    Public Property PercentDistanceOfRotationCenterFromBottom As Double
    Public Property DistanceOfRotationCenterFromBottom As Double
    Public Property DiscRadius As Double
    Public Property DistanceBetweenDiscs As Double
    Public Property LateralOffsetToSpringCenter As Double
    Public Property DiscWidth As Double
    Public Property DiscWiggleRoom As Double
    ''' <summary>
    ''' SpringPathRotationDegrees, SpringPathRotation and SpringPathRotationFromWedgeAngle are three
    ''' stores with no conversion among them and no link to WedgeAngle. Converting 30 degrees by
    ''' π/180 gives about 0.5236, but storing 30 in the Degrees member puts neither 0.5236 nor
    ''' anything else into SpringPathRotation.
    ''' </summary>
    Public Property SpringPathRotationDegrees As Double
    Public Property SpringPathRotation As Double
    Public Property SpringPathRotationFromWedgeAngle As Double
    Public Property SpringPathOffset As Double
    Public Property SpringPinHoleSpacing As Double
    Public Property SpringPinHoleDiameter As Double
    Public Property SpringChannelExtraLengthPerSide As Double
    Public Property SpringChannelHeight As Double
    Public Property SpringChannelExtraHeight As Double
    Public Property SpringChannelWidth As Double
    Public Property JointSlippageCompensation As Double
    Public Property EllipseLength As Double
    Public Property EllipseHeight As Double
    Public Property EllipseOffset As Double
    Public Property SpringStretch As Double
    Public Property SpringHoleDiameter As Double
    '######################################################################## Curve Variables ########################################################################

    '######################################################################## CASt Curves ########################################################################
    ''' <summary>
    ''' Curve properties hold references, not copies. If the same NurbsCurve instance is assigned to
    ''' two properties, such as CASt and CAStm, an in-place Transform through one also changes the
    ''' other.
    ''' </summary>
    Public Property CAStm As NurbsCurve
    ''' <summary>
    ''' Every NurbsCurve property starts as Nothing, so a new instance holds no curves. Calling a
    ''' member on an unset one, such as CAStl.PointAtStart, throws NullReferenceException, so code
    ''' should test IsNot Nothing first. A stored curve may also be a real object that fails
    ''' RhinoCommon validation, which its IsValid property shows.
    ''' </summary>
    Public Property CAStl As NurbsCurve
    Public Property CASTCmp As NurbsCurve
    Public Property CASTCma As NurbsCurve
    Public Property CASTClp As NurbsCurve
    Public Property CASTCla As NurbsCurve

    '######################################################################## Heel And Arch Support Curves ########################################################################
    Public Property CHmA As NurbsCurve
    Public Property CHlA As NurbsCurve
    Public Property CAmA As NurbsCurve
    Public Property CAlA As NurbsCurve


    '######################################################################## CLTt Curves ########################################################################
    Public Property CLb As NurbsCurve
    ''' <summary>
    ''' CLb and its m, l and f variants are separate references, and no member re-derives CLbm, CLbl
    ''' or CLbf from CLb. Replacing CLb therefore leaves the variants describing the previous curve
    ''' until each one is reassigned.
    ''' </summary>
    Public Property CLbm As NurbsCurve
    Public Property CLbl As NurbsCurve
    Public Property CLbf As NurbsCurve
    Public Property CLt As NurbsCurve
    ''' <summary>
    ''' CLtOriginal keeps an earlier CLt only if it holds a duplicate. Assigning CLt itself makes
    ''' both names point at one NurbsCurve, so a later in-place Transform of CLt moves CLtOriginal
    ''' too. Storing CType(CLt.DuplicateCurve(), NurbsCurve) keeps an independent copy instead.
    ''' </summary>
    Public Property CLtOriginal As NurbsCurve
    Public Property CLtm As NurbsCurve
    Public Property CLtl As NurbsCurve
    Public Property CLTCmp As NurbsCurve
    Public Property CLTCma As NurbsCurve
    Public Property CLTClp As NurbsCurve
    Public Property CLTCla As NurbsCurve

    '######################################################################## Dorsal Curves ########################################################################
    Public Property CDp As NurbsCurve
    ''' <summary>
    ''' CDpExtension, CDpForSurfacing, CDpExtended and CDpB are four references that nothing here
    ''' keeps related to CDp. CDpExtensionString and CDpExtensionID are stored separately again, so
    ''' a new extension curve leaves both its text and its ID unchanged.
    ''' </summary>
    Public Property CDpExtension As NurbsCurve
    Public Property CDpForSurfacing As NurbsCurve
    Public Property CDpExtended As NurbsCurve
    Public Property CDpB As NurbsCurve

    '######################################################################## Heel Curves ########################################################################

    Public Property CHb As NurbsCurve
    Public Property CHp As NurbsCurve
    Public Property CHm As NurbsCurve
    Public Property CHmi As NurbsCurve
    Public Property CHms As NurbsCurve
    Public Property CHl As NurbsCurve
    Public Property CHli As NurbsCurve
    Public Property CHls As NurbsCurve

    '######################################################################## Arch Support Curves ########################################################################
    Public Property CAm As NurbsCurve
    Public Property CAmi As NurbsCurve
    Public Property CAms As NurbsCurve

    Public Property CAl As NurbsCurve
    Public Property CAli As NurbsCurve
    Public Property CAls As NurbsCurve


    '######################################################################## Ball Girth Curves ########################################################################

    Public Property CBG As NurbsCurve
    ''' <summary>
    ''' Each Alt curve, such as CBGAlt, is a separate reference from its unsuffixed partner, and the
    ''' Double girths BallGirth and BallGirthAlt are separate again. Replacing a curve recomputes no
    ''' number, so a length taken from a curve with Curve.GetLength has to be written to the
    ''' matching Double explicitly.
    ''' </summary>
    Public Property CBGAlt As NurbsCurve
    Public Property CBGpm As NurbsCurve
    Public Property CBGpl As NurbsCurve
    Public Property CBGdmi As NurbsCurve
    Public Property CBGdms As NurbsCurve
    Public Property CBGdli As NurbsCurve
    Public Property CBGdls As NurbsCurve
    Public Property CBGp As NurbsCurve


    '######################################################################## Instep Girth Curves ########################################################################
    Public Property CLHG As NurbsCurve
    Public Property CLHGAlt As NurbsCurve
    Public Property CSHG As NurbsCurve
    Public Property CSHGAlt As NurbsCurve
    Public Property CAG As NurbsCurve
    Public Property CAGAlt As NurbsCurve
    Public Property CIG As NurbsCurve
    Public Property CIGAlt As NurbsCurve
    Public Property CIGp As NurbsCurve

    Public Property CIGmdi As NurbsCurve
    Public Property CIGmdsi As NurbsCurve
    Public Property CIGmds As NurbsCurve

    Public Property CIGlds As NurbsCurve

    '######################################################################## Waist Girth Curves ########################################################################
    Public Property CWG As NurbsCurve
    Public Property CWGAlt As NurbsCurve
    Public Property CWGp As NurbsCurve

    ''' <summary>
    ''' Geometry.NurbsCurve here, and Geometry.Point3d further down, resolve through Imports Rhino
    ''' to the same Rhino.Geometry types as the unqualified members. Values therefore pass between
    ''' these properties and their neighbours without conversion.
    ''' </summary>
    Public Property CWGmdi As Geometry.NurbsCurve
    Public Property CWGmdss As Geometry.NurbsCurve
    Public Property CWGmdsi As NurbsCurve

    Public Property CWGldi As NurbsCurve
    Public Property CWGldss As NurbsCurve
    Public Property CWGldsi As NurbsCurve

    '######################################################################## Waist 2 Girth Curves ########################################################################
    Public Property CW2G As NurbsCurve

    Public Property CW2Gp As NurbsCurve

    Public Property CW2Gmdi As NurbsCurve
    Public Property CW2Gmdss As NurbsCurve
    Public Property CW2Gmdsi As NurbsCurve

    Public Property CW2Gldss As NurbsCurve

    '######################################################################## Heel Girth Curves ########################################################################
    Public Property CHG As NurbsCurve
    Public Property CHGp As NurbsCurve
    Public Property CHGmdi As NurbsCurve
    Public Property CHGmdss As NurbsCurve
    Public Property CHGmdsi As NurbsCurve

    Public Property CHGldss As NurbsCurve

    '######################################################################## Arch 1 Girth Curves ########################################################################
    Public Property CA1G As NurbsCurve
    Public Property CA1Gp As NurbsCurve
    Public Property CA1Gmdi As NurbsCurve
    Public Property CA1Gmdss As NurbsCurve
    Public Property CA1Gmdsi As NurbsCurve
    Public Property CA1Gldss As NurbsCurve


    '######################################################################## Arch 2 Girth Curves ########################################################################

    Public Property CA2G As NurbsCurve

    Public Property CA2Gp As NurbsCurve

    Public Property CA2Gmdi As NurbsCurve

    Public Property CA2Gmdss As NurbsCurve


    Public Property CA2Gmdsi As NurbsCurve
    Public Property CA2Gldss As NurbsCurve


    '######################################################################## C1C Curves ########################################################################

    Public Property C1C As NurbsCurve

    Public Property CLBW As NurbsCurve
    Public Property CLTW As NurbsCurve

    Public Property C1Cm As NurbsCurve
    Public Property C1Cl As NurbsCurve
    Public Property CLTWm As NurbsCurve
    Public Property CLTWl As NurbsCurve
    Public Property CLBWm As NurbsCurve
    Public Property CLBWl As NurbsCurve


    Public Property C2C As NurbsCurve
    Public Property C2Cm As NurbsCurve
    Public Property C2Cl As NurbsCurve


    Public Property C3C As NurbsCurve
    Public Property C3Cm As NurbsCurve
    Public Property C3Cl As NurbsCurve


    Public Property C4C As NurbsCurve


    Public Property C5C As NurbsCurve


    '######################################################################## Toe Spring Curves ########################################################################

    Public Property MmCS As NurbsCurve
    Public Property MlCS As NurbsCurve
    Public Property TmCS As NurbsCurve
    Public Property TlCS As NurbsCurve
    Public Property TCSF As NurbsCurve
    Public Property TCSFm As NurbsCurve
    Public Property TCSFl As NurbsCurve
    Public Property TCSFb As NurbsCurve 'For Casting Upper Form
    Public Property TaCS As NurbsCurve

    '######################################################################## Sides Curves ########################################################################
    Public Property MmSC As NurbsCurve
    Public Property MlSC As NurbsCurve
    Public Property CTSCm As NurbsCurve
    Public Property CTSCl As NurbsCurve
    Public Property BCm As NurbsCurve
    Public Property BCl As NurbsCurve

    '######################################################################## TmCSMoved Curve ########################################################################
    Public Property TCSFms As NurbsCurve
    Public Property TCSFls As NurbsCurve
    '######################################################################## South Curves ########################################################################
    Public Property CHps As NurbsCurve

    '######################################################################## East CurveVars ########################################################################
    Public Property CHpi As NurbsCurve
    Public Property CHmxy As NurbsCurve
    Public Property CHlxy As NurbsCurve
    Public Property CAlpxy As NurbsCurve
    Public Property CTmxy As NurbsCurve
    Public Property CTlxy As NurbsCurve

    '######################################################################## North Curves ########################################################################
    Public Property TmCSi As NurbsCurve
    Public Property TmCSs As NurbsCurve
    Public Property TlCSi As NurbsCurve
    Public Property TlCSs As NurbsCurve
    Public Property TaCSi As NurbsCurve
    '######################################################################## West Curves ########################################################################
    Public Property TCSFmi As NurbsCurve
    Public Property TCSFli As NurbsCurve

    ''' <summary>
    ''' CIGm and CIGl are stored separately from CIG, so rebuilding CIG leaves them referring to the
    ''' earlier curves. Joining them with Curve.JoinCurves returns a Curve array rather than a
    ''' NurbsCurve, so a joined result has to go through ToNurbsCurve before it can be stored in CIG
    ''' or any other NurbsCurve property.
    ''' </summary>
    Public Property CIGm As NurbsCurve
    Public Property CIGl As NurbsCurve
    Public Property CWGm As NurbsCurve
    Public Property CWGl As NurbsCurve
    Public Property CW2Gm As NurbsCurve
    Public Property CW2Gl As NurbsCurve
    Public Property CHGm As NurbsCurve
    Public Property CHGl As NurbsCurve
    Public Property CA1Gm As NurbsCurve
    Public Property CA1Gl As NurbsCurve
    Public Property CA2Gm As NurbsCurve
    Public Property CA2Gl As NurbsCurve
    Public Property CBGm As NurbsCurve
    Public Property CBGl As NurbsCurve
    '######################################################################## Xz Plane Lines And Polylines ########################################################################

    '######################################################################## Final Planar Layout Curves xz ########################################################################
    Public Property CApxz As NurbsCurve
    Public Property CApl As NurbsCurve
    Public Property CApm As NurbsCurve
    Public Property CTsxz As NurbsCurve

    '######################################################################## Plantar Standard Result ########################################################################
    Public Property CAmp As NurbsCurve
    Public Property CAlp As NurbsCurve


    '######################################################################## Xy Planar Variable ########################################################################
    ''' <summary>
    ''' The xy layout curves and fillets are separate references. Changing a radius number such as
    ''' MmxyArcRad does not rebuild MmxyArcCurve.
    ''' </summary>
    Public Property CTmmxy As NurbsCurve
    Public Property CTlmxy As NurbsCurve
    Public Property CTlaxy As NurbsCurve
    Public Property TmaxyArcCurve As NurbsCurve
    Public Property TlaxyArcCurve As NurbsCurve
    Public Property HeelSeatCurve As NurbsCurve

    '######################################################################## Xy Plane Points ########################################################################

    Public Property PointedToeArcMedial As Geometry.Arc
    ''' <summary>
    ''' Arc is a RhinoCommon structure, so these three members never hold Nothing: an unassigned Arc
    ''' has zero radius and IsValid is False. Reading the property returns a copy, so a Transform
    ''' called on it leaves the stored arc unchanged. An Arc has to become a curve, for example
    ''' through ToNurbsCurve, before it can be kept in a NurbsCurve property.
    ''' </summary>
    Public Property CLTWSquareToeArcMedialPosterior As Geometry.Arc
    Public Property C1CSquareToeArcLateralPosterior As Geometry.Arc

    '######################################################################## Brep Centerlines ########################################################################
    Public Property CCL As NurbsCurve
    Public Property CBL As NurbsCurve
    Public Property CHA As NurbsCurve
    Public Property CLbcxz As NurbsCurve
    Public Property CLTPxz As NurbsCurve
    Public Property CDpxz As NurbsCurve

    '######################################################################## Cross Section Curve Lists ########################################################################
    Public Property CHCrossSections As List(Of NurbsCurve)
    ''' <summary>
    ''' CHCrossSections and the other lists start as Nothing, so calling Add on an unset list throws
    ''' NullReferenceException; a new List must be assigned first. The getter returns the stored
    ''' list itself, so Add, Remove or Clear through the property change the stored contents
    ''' directly. An empty list (Count 0) and Nothing (no list) are different states, and the lists
    ''' accept both duplicates and Nothing entries.
    ''' </summary>
    Public Property CACrossSections As List(Of NurbsCurve)

    ''' <summary>
    ''' TmCSCrossSections through TCSFCrossSections are independent lists. Nothing ties their counts
    ''' to one another or to the curves they are named after. A list can hold any number of
    ''' sections, none included, and stays as it was when, for example, TmCS is replaced.
    ''' </summary>
    Public Property TmCSCrossSections As List(Of NurbsCurve)
    Public Property TlCSCrossSections As List(Of NurbsCurve)
    Public Property MmCSCrossSections As List(Of NurbsCurve)
    Public Property MlCSCrossSections As List(Of NurbsCurve)
    Public Property TCSFCrossSections As List(Of NurbsCurve)

    ''' <summary>
    ''' CLbString and the other members ending in String are plain text stored beside a curve of
    ''' similar name. Assigning CLb does not write CLbString, and writing CLbString does not rebuild
    ''' CLb. Code that keeps a text form in step with a curve must set both, and a restored instance
    ''' holds whatever pair was last written.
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

    ''' <summary>
    ''' Guid is a structure, so each ID holds a value from the start rather than Nothing, and an
    ''' unassigned one equals Guid.Empty. An ID is only a stored number: deleting or replacing the
    ''' object it was read from leaves it unchanged. Looking up a stale ID finds no object, and the
    ''' caller must handle that result.
    ''' </summary>
    Public Property CAStID As Guid
    Public Property CHmAID As Guid
    Public Property CHlAID As Guid
    Public Property CAmAID As Guid
    Public Property CAlAID As Guid
    Public Property CHpExtensionID As Guid
    Public Property CDpExtensionID As Guid
    Public Property CHmExtensionID As Guid
    Public Property CHlExtensionID As Guid
    Public Property CAmExtensionID As Guid
    Public Property CAlExtensionID As Guid

    Public Property CLbID As Guid
    Public Property CLbmID As Guid
    Public Property CLblID As Guid
    Public Property CLbfID As Guid
    Public Property CLtID As Guid
    Public Property CDpID As Guid
    Public Property CHpID As Guid

    Public Property CHmID As Guid
    Public Property CHlID As Guid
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

    '######################################################################## Boolean Object Variable ########################################################################

    Public Property ChopToeBox As Brep
    ''' <summary>
    ''' ThymbolHeadForClearanceCheckBrep, ThongHoleCylinder and the other Brep members start as
    ''' Nothing and hold the very Brep the caller assigned. Brep.DuplicateBrep gives an independent
    ''' copy for cases where later trimming or transforming of the source object must not reach what
    ''' is stored here.
    ''' </summary>
    Public Property ThymbolHeadForClearanceCheckBrep As Brep
    ''' <summary>
    ''' ThymbolHoleCenter is a Point3d structure, so a new instance holds (0,0,0), a valid point,
    ''' rather than Point3d.Unset. An unassigned centre therefore cannot be told apart from a real
    ''' one at the origin. Point3d.Transform called through the property changes a returned copy, so
    ''' transform a local variable and assign it back.
    ''' </summary>
    Public Property ThymbolHoleCenter As Point3d
    Public Property ThongHoleCylinder As Brep
    Public Property ThongGrooveCuttingBox As Brep
    Public Property BLNoTopOrBottom As Brep
    Public Property BAW As Brep
    Public Property BAT As Brep
    Public Property BATString As String
    Public Property BLS As Brep
    Public Property BLSNoTop As Brep
    Public Property BLSNoTopNoAnkle As Brep
    Public Property BLSNoTopWithAnkle As Brep
    Public Property BLTC As Brep
    Public Property BLCW As Brep

    ''' <summary>
    ''' BLV, BLVString and BLVTrimmedByOrthotic are three separate stores. Trimming BLV does not
    ''' fill BLVTrimmedByOrthotic, and replacing BLV leaves BLVString holding whatever text was last
    ''' written. The same pattern of Brep, String and variant members repeats through this block.
    ''' </summary>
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
    ''' BLBSurface is typed as Surface, not Brep. It can hold any Surface subclass, such as
    ''' NurbsSurface or PlaneSurface, but not a Brep, so a face must be taken out first, for
    ''' instance with BrepFace.DuplicateSurface. It is stored separately from BLB, BLBPatched and
    ''' BLBPatchedUntwisted, and none of those is updated when it changes.
    ''' </summary>
    Public Property BLBSurface As Surface
    Public Property BLBPatched As Brep
    Public Property BLBPatchedString As String
    Public Property BLBPatchedUntwisted As Brep
    Public Property BLT As Brep
    Public Property BLTString As String
    Public Property BLTUntrimmedInitialSurface As Surface
    ''' <summary>
    ''' BLSubD and the other SubD members start as Nothing and hold references. SubD and Brep are
    ''' different RhinoCommon types, so a SubD cannot go into a Brep member such as BLSubDBrep
    ''' without conversion; SubD.ToBrep creates a new Brep. Once converted, the two are separate
    ''' objects, and editing the SubD leaves the Brep as it was.
    ''' </summary>
    Public Property BLSubD As SubD
    Public Property BLSubDString As String

    Public Property BLTempSubDBottomDroppedExact As SubD
    Public Property BLTempSubDBottomDroppedOffset As SubD
    Public Property BLTempSubDBottomDroppedOffsetForSupportCasing As SubD 'For offsetting counters to give straight internal edges to be trimmed later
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

    ''' <summary>
    ''' BLUntwisted and BLIAUntwisted keep a version from before a twist only if they hold
    ''' duplicates. Assigning BL itself makes both names share one Brep, so a later in-place
    ''' Transform of BL would move BLUntwisted with it.
    ''' </summary>
    Public Property BLUntwisted As Brep
    Public Property BLIA As Brep
    Public Property BLIAString As String
    Public Property BLIAUntwisted As Brep
    Public Property BLTrimmedByOrthotic As Brep
    Public Property BLTrimmedByOrthoticString As String
    Public Property BLIATrimmedByOrthotic As Brep
    Public Property BLIATrimmedByOrthoticString As String
    Public Property BLJoinedWithBottom As Brep

    Public Property BPHM As Brep '= PHMc
    Public Property BCLTpExtruded As Brep
    Public Property BCLTcExtruded As Brep
    Public Property BLBWPrelim As Brep
    Public Property BLTWUncutPrelim As Brep
    Public Property BLTWUncutPrelimExtended As Brep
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
    ''' BLSubDIDString and its neighbours are text stored apart from the Guid IDs above.
    ''' Guid.ToString writes the 36-character hyphenated form that Guid.Parse reads back. Parse
    ''' throws ArgumentNullException on Nothing and FormatException on malformed text, while
    ''' Guid.TryParse returns False for both, which suits a value that may never have been set.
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
    Public Property BPHMID As Guid '= PHMcID
    Public Property BLBFlattenedID As Guid
    Public Property BLSMedialFlattenedID As Guid
    Public Property BLSLateralFlattenedID As Guid


    '######################################################################## Overall Dimension Group ########################################################################
    Public Property DFunctionalLength As RadialDimension
    ''' <summary>
    ''' DSizeIndex through DLastTopGirth hold annotation objects, not numbers. Assigning SizeIndex,
    ''' BallGirth or another Double does not change the text or geometry of a dimension, and
    ''' changing a dimension does not write back to any Double. Each member accepts only its
    ''' declared annotation class, so a LinearDimension cannot be put in a RadialDimension member
    ''' such as DBallGirth.
    ''' </summary>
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
    Public Property DAnkleTopGirth As RadialDimension
    Public Property DLastTopGirth As RadialDimension

    '######################################################################## SCurve Variables ########################################################################
    Public Property DChopToeDistance As RadialDimension
    Public Property DChopToeAngle As RadialDimension
    Public Property DHeelHeight As LinearDimension
    Public Property DThongGrooveWidth As LinearDimension
    Public Property DFrontalDistanceFromCentralAxis As LinearDimension
    Public Property DSagittalDistanceFromMPJ1S As LinearDimension
    Public Property DWedgeAngle As AngularDimension
    Public Property DHeelSeatlength As LinearDimension
    Public Property DToeSpring As LinearDimension
    Public Property DOHc As LinearDimension
    Public Property DOTc As LinearDimension
    Public Property DOIc As LinearDimension
    Public Property DArchLength As RadialDimension
    Public Property DInstepLength As RadialDimension
    Public Property DHeelSeatDrop As LinearDimension
    Public Property DCApxzCPp As LinearDimension
    Public Property DCApxzCPa As LinearDimension
    Public Property DCApmCPp As LinearDimension
    Public Property DCApmCPa As LinearDimension
    Public Property DCAplCPp As LinearDimension
    Public Property DCAplCPa As LinearDimension

    ''' <summary>
    ''' DCApxz1 and the other numbered members in these groups are typed Curve, not NurbsCurve, so
    ''' they accept any RhinoCommon curve, including LineCurve, ArcCurve and PolylineCurve. Moving
    ''' one into a NurbsCurve property needs ToNurbsCurve. A direct assignment fails to compile
    ''' under Option Strict On, and under Off it throws InvalidCastException at run time unless the
    ''' object already is a NurbsCurve.
    ''' </summary>
    Public Property DCApxz1 As Curve
    Public Property DCApxz2 As Curve
    Public Property DCApxz3 As Curve
    Public Property DCApl1 As Curve
    Public Property DCApl2 As Curve
    Public Property DCApl3 As Curve
    Public Property DCApm1 As Curve
    Public Property DCApm2 As Curve
    Public Property DCApm3 As Curve

    Public Property DHmHf As LinearDimension
    Public Property DHlHf As LinearDimension
    Public Property DMlMlc As LinearDimension

    Public Property DMmMmc As LinearDimension

    Public Property DBallWidth As LinearDimension

    Public Property DTlTlc As LinearDimension
    Public Property DTmTmc As LinearDimension
    Public Property DIlIc As LinearDimension
    Public Property DImIc As LinearDimension
    Public Property DAPMcMm As AngularDimension
    Public Property DAPOMf As AngularDimension

    Public Property DHcHf As LinearDimension

    Public Property DAPTcTm As AngularDimension
    Public Property DPoffset As LinearDimension
    Public Property DAHm As AngularDimension
    Public Property DAHl As AngularDimension
    Public Property DAIm As AngularDimension
    Public Property DAIl As AngularDimension

    Public Property DAMm As AngularDimension
    Public Property DAMl As AngularDimension

    Public Property DATm As AngularDimension
    Public Property DATl As AngularDimension

    '######################################################################## Plantar Angular Dimension ########################################################################
    Public Property DAQl As AngularDimension
    Public Property DAQm As AngularDimension
    Public Property DCHMxyCPp As LinearDimension
    Public Property DCHMxyCPa As LinearDimension
    Public Property DCHlxyCPp As LinearDimension
    Public Property DCHlxyCPa As LinearDimension
    Public Property DCAmpxyCPp As LinearDimension
    Public Property DCAmpxyCPa As LinearDimension
    Public Property DCAmaxyCPp As LinearDimension
    ''' <summary>
    ''' DCAmaxyCpa and DCAlaxyCpa end in Cpa where their siblings end in CPa. VB identifiers ignore
    ''' case, so code spelled DCAmaxyCPa reaches this same member, and the class could not also
    ''' declare a separate DCAmaxyCPa. The same applies to CAmaxyCpa, CAlaxyCpa, DCHMxyCPp and the
    ''' other mixed spellings.
    ''' </summary>
    Public Property DCAmaxyCpa As LinearDimension
    Public Property DCAlpxyCPp As LinearDimension
    Public Property DCAlpxyCPa As LinearDimension
    Public Property DCAlaxyCPp As LinearDimension
    Public Property DCAlaxyCpa As LinearDimension
    Public Property DCTmxyCPp As LinearDimension
    Public Property DCTmxyCPa As LinearDimension
    Public Property DCTlxyCPp As LinearDimension
    Public Property DCTlxyCPa As LinearDimension
    Public Property DCTmaxyCPp As LinearDimension
    Public Property DCTmaxyCPa As LinearDimension
    Public Property DCTlaxyCPp As LinearDimension
    Public Property DCTlaxyCPa As LinearDimension
    Public Property DCHMxy1 As Curve
    Public Property DCHMxy2 As Curve
    Public Property DCHMxy3 As Curve
    Public Property DCHLxy1 As Curve
    Public Property DCHLxy2 As Curve
    Public Property DCHLxy3 As Curve
    Public Property DCAmpxy1 As Curve
    Public Property DCAmpxy2 As Curve
    Public Property DCAmpxy3 As Curve
    Public Property DCAmaxy1 As Curve
    Public Property DCAmaxy2 As Curve
    Public Property DCAmaxy3 As Curve
    Public Property DCAlpxy1 As Curve
    Public Property DCAlpxy2 As Curve
    Public Property DCAlpxy3 As Curve
    Public Property DCAlaxy1 As Curve
    Public Property DCAlaxy2 As Curve
    Public Property DCAlaxy3 As Curve
    Public Property DCTmxy1 As Curve
    Public Property DCTmxy2 As Curve
    Public Property DCTmxy3 As Curve
    Public Property DCTlxy1 As Curve
    Public Property DCTlxy2 As Curve
    Public Property DCTlxy3 As Curve
    Public Property DCTmaxy1 As Curve
    Public Property DCTmaxy2 As Curve
    Public Property DCTmaxy3 As Curve
    Public Property DCTlaxy1 As Curve
    Public Property DCTlaxy2 As Curve
    Public Property DCTlaxy3 As Curve
    Public Property DTmxyCornerX As LinearDimension
    Public Property DTmxyCornerY As LinearDimension
    Public Property DTlxyCornerX As LinearDimension
    Public Property DTlxyCornerY As LinearDimension
    Public Property DMmxyArcRad As RadialDimension
    Public Property DTmxyCornerFilletRad As RadialDimension
    Public Property DAMm2 As AngularDimension
    Public Property DATmEnd As AngularDimension
    Public Property DMlxyArcRad As RadialDimension
    Public Property DTlxyCornerFilletRad As RadialDimension
    Public Property DAMl2 As AngularDimension
    Public Property DATlEnd As AngularDimension
    Public Property DCLTWmCornerX As LinearDimension
    Public Property DCLTWmCornerY As LinearDimension
    Public Property DCLTWlCornerX As LinearDimension
    Public Property DCLTWlCornerY As LinearDimension
    Public Property DTmaxyArcCurveRad As RadialDimension
    Public Property DCLTWPointedToeRad As RadialDimension
    Public Property DCLTWSquareToeMedialRad As RadialDimension
    Public Property DCLTWSquareToeLateralRad As RadialDimension
    Public Property DLastTopSwingAngle As AngularDimension
    Public Property DLastTopLength As LinearDimension
    Public Property DDorsalAngleAtIP As AngularDimension
    Public Property DToeWallCurveExitAngleVl As AngularDimension
    Public Property DToeWallCurveExitAngleHl As AngularDimension
    Public Property DToeWallCurveExitAngleVm As AngularDimension
    Public Property DToeWallCurveExitAngleHm As AngularDimension
    Public Property DLastTopOffset As LinearDimension
    Public Property DLastTopWidth As LinearDimension
    Public Property DLastTopTransitionRatio As LinearDimension
    Public Property DLastTopLateralOffset As LinearDimension
    Public Property DCLTCmpCPp As LinearDimension
    Public Property DCLTCmpCPa As LinearDimension
    Public Property DCLTCmaCPp As LinearDimension
    Public Property DCLTCmaCPa As LinearDimension
    Public Property DCLTClpCPp As LinearDimension
    Public Property DCLTClpCPa As LinearDimension
    Public Property DCLTClaCPp As LinearDimension
    Public Property DCLTClaCPa As LinearDimension
    Public Property DCLTCmp1 As Curve
    Public Property DCLTCmp2 As Curve
    Public Property DCLTCmp3 As Curve
    Public Property DCLTCma1 As Curve
    Public Property DCLTCma2 As Curve
    Public Property DCLTCma3 As Curve
    Public Property DCLTClp1 As Curve
    Public Property DCLTClp2 As Curve
    Public Property DCLTClp3 As Curve
    Public Property DCLTCla1 As Curve
    Public Property DCLTCla2 As Curve
    Public Property DCLTCla3 As Curve
    Public Property DCASTCmpCPp As LinearDimension
    Public Property DCASTCmpCPa As LinearDimension
    Public Property DCASTCmaCPp As LinearDimension
    Public Property DCASTCmaCPa As LinearDimension
    Public Property DCASTClpCPp As LinearDimension
    Public Property DCASTClpCPa As LinearDimension
    Public Property DCASTClaCPp As LinearDimension
    Public Property DCASTClaCPa As LinearDimension
    Public Property DCASTCmp1 As Curve
    Public Property DCASTCmp2 As Curve
    Public Property DCASTCmp3 As Curve
    Public Property DCASTCma1 As Curve
    Public Property DCASTCma2 As Curve
    Public Property DCASTCma3 As Curve
    Public Property DCASTClp1 As Curve
    Public Property DCASTClp2 As Curve
    Public Property DCASTClp3 As Curve
    Public Property DCASTCla1 As Curve
    Public Property DCASTCla2 As Curve
    Public Property DCASTCla3 As Curve
    Public Property DACHmATopMult As AngularDimension
    Public Property DACHlATopMult As AngularDimension
    Public Property DACAmATopMult As AngularDimension
    Public Property DACAlATopMult As AngularDimension
    Public Property DACHpExtensionTopMult As AngularDimension
    Public Property DACDpExtensionTopMult As AngularDimension
    Public Property DMmRollHeight As LinearDimension
    Public Property DMlRollHeight As LinearDimension
    Public Property DBGCdmsCPi As LinearDimension
    Public Property DBGCdmsCPs As LinearDimension
    Public Property DBGCdlsCPi As LinearDimension
    Public Property DBGCdlsCPs As LinearDimension
    Public Property DBGCdms1 As Curve
    Public Property DBGCdms2 As Curve
    Public Property DBGCdms3 As Curve
    Public Property DBGCdls1 As Curve
    Public Property DBGCdls2 As Curve
    Public Property DBGCdls3 As Curve
    Public Property DInstepGirthConcaveAngleLateral As AngularDimension
    Public Property DInstepGirthConcaveAngleMedial As AngularDimension
    Public Property DAW3cIcIp As AngularDimension
    Public Property DIGCmQzRatio As LinearDimension
    Public Property DIGCmQzRatioC1Cm As LinearDimension
    Public Property DIGClQzRatio As LinearDimension
    Public Property DIGClQzRatioC1Cl As LinearDimension
    Public Property DIGHeight As LinearDimension
    Public Property DIGCdmsCPi As LinearDimension
    Public Property DIGCdmsCPs As LinearDimension
    Public Property DIGCdmsACPt As LinearDimension
    Public Property DIGCdmsACPn As LinearDimension
    Public Property DIGCdlsCPi As LinearDimension
    Public Property DIGCdlsCPs As LinearDimension
    Public Property DIGCdlsACPt As LinearDimension
    Public Property DIGCdlsACPn As LinearDimension
    Public Property DSIm As LinearDimension
    Public Property DSImC1Cs As LinearDimension
    Public Property DSIl As LinearDimension
    Public Property DSIlC1Cs As LinearDimension
    Public Property DIGCdms1 As Curve
    Public Property DIGCdms2 As Curve
    Public Property DIGCdms3 As Curve
    Public Property DIGCdms4 As Curve
    Public Property DIGCdls1 As Curve
    Public Property DIGCdls2 As Curve
    Public Property DIGCdls3 As Curve
    Public Property DIGCdls4 As Curve
    ''' <summary>
    ''' These Private dimension fields have no property over them, so only code inside Last can read
    ''' or set them. Some, such as _DWGConcaveOffsetLateral, sit beside a public Guid of similar
    ''' name (DWGConcaveOffsetLateralID) that callers can set without touching the dimension. Like
    ''' every field, they are included in a Serializable snapshot.
    ''' </summary>
    Private _DIGConcaveOffsetLateral As LinearDimension
    Private _DIGConcaveOffsetMedial As LinearDimension
    Private _DIGConcaveOffsetLateralVertical As LinearDimension
    Private _DIGConcaveOffsetMedialVertical As LinearDimension
    Private _DIGConcaveOffsetLateralLine As LinearDimension
    Private _DIGConcaveOffsetMedialLine As LinearDimension
    Private _DAIGmBottom As AngularDimension
    Private _DAIGlBottom As AngularDimension
    Private _DWaistGirthConcaveAngleLateral As AngularDimension
    Private _DWaistGirthConcaveAngleMedial As AngularDimension
    Public Property DWGCmQzRatio As LinearDimension
    Public Property DWGCmQzRatioC1Cm As LinearDimension
    Private _DWGClQzRatio As LinearDimension
    Public Property DWGClQzRatioC1Cl As LinearDimension
    Public Property DWGCdmsCPi As LinearDimension
    Public Property DWGCdmsCPs As LinearDimension
    Public Property DWGCdmsACPt As LinearDimension
    Public Property DWGCdmsACPn As LinearDimension
    Public Property DWGCdlsCPi As LinearDimension
    Public Property DWGCdlsCPs As LinearDimension
    Public Property DWGCdlsACPt As LinearDimension
    Public Property DWGCdlsACPn As LinearDimension
    Public Property DSWm As LinearDimension
    Public Property DSWmC1Cs As LinearDimension
    Public Property DSWl As LinearDimension
    Public Property DSWlC1Cs As LinearDimension
    Public Property DWGCdms1 As Curve
    Public Property DWGCdms2 As Curve
    Public Property DWGCdms3 As Curve
    Public Property DWGCdms4 As Curve
    Public Property DWGCdls1 As Curve
    Public Property DWGCdls2 As Curve
    Public Property DWGCdls3 As Curve
    Public Property DWGCdls4 As Curve
    Private _DWGConcaveOffsetLateral As LinearDimension
    Private _DWGConcaveOffsetMedial As LinearDimension
    Private _DWGConcaveOffsetLateralVertical As LinearDimension
    Private _DWGConcaveOffsetMedialVertical As LinearDimension
    Private _DWGConcaveOffsetLateralLine As LinearDimension
    Private _DWGConcaveOffsetMedialLine As LinearDimension
    Private _DAWGmBottom As AngularDimension
    Private _DAWGlBottom As AngularDimension
    Private _DWaist2GirthConcaveAngleLateral As AngularDimension
    Private _DWaist2GirthConcaveAngleMedial As AngularDimension
    Private _DW2GCmQzRatio As LinearDimension
    Public Property DW2GCmQzRatioC1Cm As LinearDimension
    Private _DW2GClQzRatio As LinearDimension
    Public Property DW2GClQzRatioC1Cl As LinearDimension
    Public Property DW2GCdmsCPi As LinearDimension
    Public Property DW2GCdmsCPs As LinearDimension
    Public Property DW2GCdmsACPt As LinearDimension
    Public Property DW2GCdmsACPn As LinearDimension
    Public Property DW2GCdlsCPi As LinearDimension
    Public Property DW2GCdlsCPs As LinearDimension
    Public Property DW2GCdlsACPt As LinearDimension
    Public Property DW2GCdlsACPn As LinearDimension
    Public Property DSW2m As LinearDimension
    Public Property DSW2mC1Cs As LinearDimension
    Public Property DSW2l As LinearDimension
    Public Property DSW2lC1Cs As LinearDimension
    Public Property DW2GCdms1 As Curve
    Public Property DW2GCdms2 As Curve
    Public Property DW2GCdms3 As Curve
    Public Property DW2GCdms4 As Curve
    Public Property DW2GCdls1 As Curve
    Public Property DW2GCdls2 As Curve
    Public Property DW2GCdls3 As Curve
    Public Property DW2GCdls4 As Curve
    Private _DW2GConcaveOffsetLateral As LinearDimension
    Private _DW2GConcaveOffsetMedial As LinearDimension
    Private _DW2GConcaveOffsetLateralVertical As LinearDimension
    Private _DW2GConcaveOffsetMedialVertical As LinearDimension
    Private _DW2GConcaveOffsetLateralLine As LinearDimension
    Private _DW2GConcaveOffsetMedialLine As LinearDimension
    Private _DAW2GmBottom As AngularDimension
    Private _DAW2GlBottom As AngularDimension
    Private _DHeelGirthConcaveAngleLateral As AngularDimension
    Private _DHeelGirthConcaveAngleMedial As AngularDimension
    Public Property DHGCmQzRatio As LinearDimension
    Public Property DHGCmQzRatioC1Cm As LinearDimension
    Public Property DHGClQzRatio As LinearDimension
    Public Property DHGClQzRatioC1Cl As LinearDimension
    Public Property DHGCdmsCPi As LinearDimension
    Public Property DHGCdmsCPs As LinearDimension
    Public Property DHGCdmsACPt As LinearDimension
    Public Property DHGCdmsACPn As LinearDimension
    Public Property DHGCdlsCPi As LinearDimension
    Public Property DHGCdlsCPs As LinearDimension
    Public Property DHGCdlsACPt As LinearDimension
    Public Property DHGCdlsACPn As LinearDimension
    Public Property DHGCdmsi1 As Curve
    Public Property DHGCdmsi2 As Curve
    Public Property DHGCdmsi3 As Curve
    Public Property DHGCdmsi4 As Curve
    Public Property DHGCdms1 As Curve
    Public Property DHGCdms2 As Curve
    Public Property DHGCdms3 As Curve
    Public Property DHGCdlsi1 As Curve
    Public Property DHGCdlsi2 As Curve
    Public Property DHGCdlsi3 As Curve
    Public Property DHGCdlsi4 As Curve
    Public Property DHGCdls1 As Curve
    Public Property DHGCdls2 As Curve
    Public Property DHGCdls3 As Curve
    Private _DHGConcaveOffsetLateral As LinearDimension
    Private _DHGConcaveOffsetMedial As LinearDimension
    Private _DHGConcaveOffsetLateralVertical As LinearDimension
    Private _DHGConcaveOffsetMedialVertical As LinearDimension
    Private _DHGConcaveOffsetLateralLine As LinearDimension
    Private _DHGConcaveOffsetMedialLine As LinearDimension
    Private _DAHGmBottom As AngularDimension
    Private _DAHGlBottom As AngularDimension
    Private _DArch1GirthConcaveAngleLateral As AngularDimension
    Private _DArch1GirthConcaveAngleMedial As AngularDimension
    Private _DA1GCmQzRatio As LinearDimension
    Public Property DA1GCmQzRatioC1Cm As LinearDimension
    Private _DA1GClQzRatio As LinearDimension
    Public Property DA1GClQzRatioC1Cl As LinearDimension
    Public Property DA1GCdmsCPi As LinearDimension
    Public Property DA1GCdmsCPs As LinearDimension
    Public Property DA1GCdmsACPt As LinearDimension
    Public Property DA1GCdmsACPn As LinearDimension
    Public Property DA1GCdlsCPi As LinearDimension
    Public Property DA1GCdlsCPs As LinearDimension
    Public Property DA1GCdlsACPt As LinearDimension
    Public Property DA1GCdlsACPn As LinearDimension
    Public Property DSA1m As LinearDimension
    Public Property DSA1mC1Cs As LinearDimension
    Public Property DSA1l As LinearDimension
    Public Property DSA1lC1Cs As LinearDimension
    Public Property DA1GCdmsi1 As Curve
    Public Property DA1GCdmsi2 As Curve
    Public Property DA1GCdmsi3 As Curve
    Public Property DA1GCdms1 As Curve
    Public Property DA1GCdms2 As Curve
    Public Property DA1GCdms3 As Curve
    Public Property DA1GCdlsi1 As Curve
    Public Property DA1GCdlsi2 As Curve
    Public Property DA1GCdlsi3 As Curve
    Public Property DA1GCdls1 As Curve
    Public Property DA1GCdls2 As Curve
    Public Property DA1GCdls3 As Curve
    Private _DA1GConcaveOffsetLateral As LinearDimension
    Private _DA1GConcaveOffsetMedial As LinearDimension
    Private _DA1GConcaveOffsetLateralVertical As LinearDimension
    Private _DA1GConcaveOffsetMedialVertical As LinearDimension
    Private _DA1GConcaveOffsetLateralLine As LinearDimension
    Private _DA1GConcaveOffsetMedialLine As LinearDimension
    Private _DAA1GmBottom As AngularDimension
    Private _DAA1GlBottom As AngularDimension
    Private _DArch2GirthConcaveAngleLateral As AngularDimension
    Private _DArch2GirthConcaveAngleMedial As AngularDimension
    Private _DA2GCmQzRatio As LinearDimension
    Public Property DA2GCmQzRatioC1Cm As LinearDimension
    Private _DA2GClQzRatio As LinearDimension
    Public Property DA2GClQzRatioC1Cl As LinearDimension
    Public Property DA2GCdmsCPi As LinearDimension
    Public Property DA2GCdmsCPs As LinearDimension
    Public Property DA2GCdmsACPt As LinearDimension
    Public Property DA2GCdmsACPn As LinearDimension
    Public Property DA2GCdlsCPi As LinearDimension
    Public Property DA2GCdlsCPs As LinearDimension
    Public Property DA2GCdlsACPt As LinearDimension
    Public Property DA2GCdlsACPn As LinearDimension
    Public Property DSA2m As LinearDimension
    Public Property DSA2mC1Cs As LinearDimension
    Public Property DSA2l As LinearDimension
    Public Property DSA2lC1Cs As LinearDimension
    Public Property DA2GCdms1 As Curve
    Public Property DA2GCdms2 As Curve
    Public Property DA2GCdms3 As Curve
    Public Property DA2GCdms4 As Curve
    Public Property DA2GCdls1 As Curve
    Public Property DA2GCdls2 As Curve
    Public Property DA2GCdls3 As Curve
    Public Property DA2GCdls4 As Curve
    Private _DA2GConcaveOffsetLateral As LinearDimension
    Private _DA2GConcaveOffsetMedial As LinearDimension
    Private _DA2GConcaveOffsetLateralVertical As LinearDimension
    Private _DA2GConcaveOffsetMedialVertical As LinearDimension
    Private _DA2GConcaveOffsetLateralLine As LinearDimension
    Private _DA2GConcaveOffsetMedialLine As LinearDimension
    Private _DAA2GmBottom As AngularDimension
    Private _DAA2GlBottom As AngularDimension
    ''' <summary>
    ''' _DHCQRatio and _DHCQRatioC1Cm are Private, whereas DHCQRatioC1CmID below is public. Code
    ''' outside the class can change that ID but has no access to the dimensions, so the two cannot
    ''' be updated together from outside.
    ''' </summary>
    Private _DHCQRatio As LinearDimension
    Private _DHCQRatioC1Cm As LinearDimension
    Public Property DSO As LinearDimension
    Public Property DAKcOOp As AngularDimension
    Public Property DCHpsCPi As LinearDimension
    Public Property DCHpsCPs As LinearDimension
    Public Property DCHps1 As Curve
    Public Property DCHps2 As Curve
    Public Property DCHps3 As Curve
    Public Property DSP As LinearDimension
    Public Property DCVCPp As LinearDimension
    Public Property DCVCPa As LinearDimension
    Public Property DCV1 As Curve
    Public Property DCV2 As Curve
    Public Property DCV3 As Curve
    Public Property DCHmsCPI As LinearDimension
    Public Property DCHmsCPS As LinearDimension
    Public Property DCHlsCPI As LinearDimension
    Public Property DCHlsCPS As LinearDimension
    ''' <summary>
    ''' DCHmCapCPS and DCHmCapCPi are both valid names under case-insensitive lookup. Any spelling
    ''' of them in code reaches these same members.
    ''' Height of the inside curve on the medial side near the toe
    ''' </summary>
    Public Property DCHmCapCPi As LinearDimension
    Public Property DSHm As LinearDimension
    Public Property DSHmC1Cs As LinearDimension
    Public Property DSHl As LinearDimension
    Public Property DSHlC1Cs As LinearDimension
    Public Property DHCms1 As Curve
    Public Property DHCms2 As Curve
    Public Property DHCms3 As Curve
    Public Property DHCls1 As Curve
    Public Property DHCls2 As Curve
    Public Property DHCls3 As Curve
    Public Property DCHmACPi As LinearDimension
    Public Property DCHmACPs As LinearDimension
    Public Property DCHlACPi As LinearDimension
    Public Property DCHlACPs As LinearDimension
    Public Property DCAmACPi As LinearDimension
    Public Property DCAmACPs As LinearDimension
    Public Property DCAlACPi As LinearDimension
    Public Property DCAlACPs As LinearDimension
    Public Property DCHmA1 As Curve
    Public Property DCHmA2 As Curve
    Public Property DCHmA3 As Curve
    Public Property DCHlA1 As Curve
    Public Property DCHlA2 As Curve
    Public Property DCHlA3 As Curve
    Public Property DCAmA1 As Curve
    Public Property DCAmA2 As Curve
    Public Property DCAmA3 As Curve
    Public Property DCAlA1 As Curve
    Public Property DCAlA2 As Curve
    Public Property DCAlA3 As Curve
    Public Property DCAmsCPi As LinearDimension
    Public Property DCAmsCPs As LinearDimension
    Public Property DCAlsCPi As LinearDimension
    Public Property DCAlsCPs As LinearDimension
    Public Property DSAm As LinearDimension
    Public Property DSAmC1Cs As LinearDimension
    Public Property DSAl As LinearDimension
    Public Property DSAlC1Cs As LinearDimension
    Public Property DACms1 As Curve
    Public Property DACms2 As Curve
    Public Property DACms3 As Curve
    Public Property DACls1 As Curve
    Public Property DACls2 As Curve
    Public Property DACls3 As Curve
    ''' <summary>
    ''' DTmCSTheta is an AngularDimension, while DTmCSThetaC1Cs is a RadialDimension. The two are
    ''' stored separately and have different types.
    ''' Dimension for최대굴곡내회전 각도
    ''' </summary>
    Public Property DTmCSTheta As AngularDimension
    Public Property DTmCSR As LinearDimension
    Public Property DTmCSRC1Cm As LinearDimension
    Public Property DSTm As LinearDimension
    Public Property DTlCSR As LinearDimension
    Public Property DTlCSRC1Cl As LinearDimension
    Public Property DSTl As LinearDimension
    Public Property DTaCSR As LinearDimension
    Public Property DTaCSRC1Cm As LinearDimension
    Public Property DTaCSRC1Cl As LinearDimension
    Public Property DSTa As LinearDimension
    Public Property DTCSFmsCPi As LinearDimension
    Public Property DTCSFmsCPs As LinearDimension
    Public Property DTCSFlsCPi As LinearDimension
    Public Property DTCSFlsCPs As LinearDimension
    Public Property DATCSFms As AngularDimension
    Public Property DATCSFls As AngularDimension
    Public Property DTCSFms1 As Curve
    Public Property DTCSFms2 As Curve
    Public Property DTCSFms3 As Curve
    Public Property DTCSFls1 As Curve
    Public Property DTCSFls2 As Curve
    Public Property DTCSFls3 As Curve
    Public Property DSMm As LinearDimension
    Public Property DSMl As LinearDimension
    Public Property DSMmC1Cs As LinearDimension
    Public Property DSMlC1Cs As LinearDimension
    Public Property DMmCSR As LinearDimension
    Public Property DMmCSRC1Cm As LinearDimension
    Public Property DMlCSR As LinearDimension
    Public Property DMlCSRC1Cl As LinearDimension
    Public Property DC1CmpCPp As LinearDimension
    Public Property DC1CmpCPa As LinearDimension
    Public Property DC1ClpCPp As LinearDimension
    Public Property DC1ClpCPa As LinearDimension
    Public Property DC1CmaCPp As LinearDimension
    Public Property DC1CmaCPa As LinearDimension
    Public Property DC1ClaCPp As LinearDimension
    Public Property DC1ClaCPa As LinearDimension
    Public Property DC1Cmp1 As Curve
    Public Property DC1Cmp2 As Curve
    Public Property DC1Cmp3 As Curve
    Public Property DC1Clp1 As Curve
    Public Property DC1Clp2 As Curve
    Public Property DC1Clp3 As Curve
    Public Property DC1Cma1 As Curve
    Public Property DC1Cma2 As Curve
    Public Property DC1Cma3 As Curve
    Public Property DC1Cla1 As Curve
    Public Property DC1Cla2 As Curve
    Public Property DC1Cla3 As Curve
    ''' <summary>
    ''' The dimension IDs from here on are Guid fields kept apart from the dimension objects. A
    ''' RadialDimension or LinearDimension instance does not carry a document object ID, while
    ''' adding one to a Rhino document's object table returns such an ID. Both kinds of member
    ''' therefore have to be stored for code to reach the object in the document again.
    ''' </summary>
    Public Property DWaistGirthConcaveAngleMedialID As Guid
    Public Property DWGCmQzRatioID As Guid
    Public Property DWGCmQzRatioC1CmID As Guid
    Public Property DWGClQzRatioID As Guid
    Public Property DWGClQzRatioC1ClID As Guid
    Public Property DWGCdmsCPiID As Guid
    Public Property DWGCdmsCPsID As Guid
    Public Property DWGCdmsACPtID As Guid
    Public Property DWGCdmsACPnID As Guid
    Public Property DWGCdlsCPiID As Guid
    Public Property DWGCdlsCPsID As Guid
    Public Property DWGCdlsACPtID As Guid
    Public Property DWGCdlsACPnID As Guid
    Public Property DSWmID As Guid
    Public Property DSWmC1CsID As Guid
    Public Property DSWlID As Guid
    Public Property DSWlC1CsID As Guid
    Public Property DWGCdmsi1ID As Guid
    Public Property DWGCdmsi2ID As Guid
    Public Property DWGCdmsi3ID As Guid
    Public Property DWGCdmsi4ID As Guid
    Public Property DWGCdms1ID As Guid
    Public Property DWGCdms2ID As Guid
    Public Property DWGCdms3ID As Guid
    Public Property DWGCdlsi1ID As Guid
    Public Property DWGCdlsi2ID As Guid
    Public Property DWGCdlsi3ID As Guid
    Public Property DWGCdlsi4ID As Guid
    Public Property DWGCdls1ID As Guid
    Public Property DWGCdls2ID As Guid
    Public Property DWGCdls3ID As Guid
    Public Property DWGConcaveOffsetLateralID As Guid
    Public Property DWGConcaveOffsetMedialID As Guid
    Public Property DWGConcaveOffsetLateralVerticalID As Guid
    Public Property DWGConcaveOffsetMedialVerticalID As Guid
    Public Property DWGConcaveOffsetLateralLineID As Guid
    Public Property DWGConcaveOffsetMedialLineID As Guid
    Public Property DAWGmBottomID As Guid
    Public Property DAWGlBottomID As Guid
    Public Property DWaist2GirthConcaveAngleMedialID As Guid
    Public Property DW2GCmQzRatioID As Guid
    Public Property DW2GCmQzRatioC1CmID As Guid
    Public Property DW2GClQzRatioID As Guid
    Public Property DW2GClQzRatioC1ClID As Guid
    Public Property DW2GCdmsCPiID As Guid
    Public Property DW2GCdmsCPsID As Guid
    Public Property DW2GCdmsACPtID As Guid
    Public Property DW2GCdmsACPnID As Guid
    Public Property DW2GCdlsCPiID As Guid
    Public Property DW2GCdlsCPsID As Guid
    Public Property DW2GCdlsACPtID As Guid
    Public Property DW2GCdlsACPnID As Guid
    Public Property DSW2mID As Guid
    Public Property DSW2mC1CsID As Guid
    Public Property DSW2lID As Guid
    Public Property DSW2lC1CsID As Guid
    Public Property DW2GCdmsi1ID As Guid
    Public Property DW2GCdmsi2ID As Guid
    Public Property DW2GCdmsi3ID As Guid
    Public Property DW2GCdmsi4ID As Guid
    Public Property DW2GCdms1ID As Guid
    Public Property DW2GCdms2ID As Guid
    Public Property DW2GCdms3ID As Guid
    Public Property DW2GCdlsi1ID As Guid
    Public Property DW2GCdlsi2ID As Guid
    Public Property DW2GCdlsi3ID As Guid
    Public Property DW2GCdlsi4ID As Guid
    Public Property DW2GCdls1ID As Guid
    Public Property DW2GCdls2ID As Guid
    Public Property DW2GCdls3ID As Guid
    Public Property DW2GConcaveOffsetLateralID As Guid
    Public Property DW2GConcaveOffsetMedialID As Guid
    Public Property DW2GConcaveOffsetLateralVerticalID As Guid
    Public Property DW2GConcaveOffsetMedialVerticalID As Guid
    Public Property DW2GConcaveOffsetLateralLineID As Guid
    Public Property DW2GConcaveOffsetMedialLineID As Guid
    Public Property DAW2GmBottomID As Guid
    Public Property DAW2GlBottomID As Guid
    Public Property DHeelGirthConcaveAngleLateralID As Guid
    Public Property DHeelGirthConcaveAngleMedialID As Guid
    Public Property DHGCmQzRatioID As Guid
    Public Property DHGCmQzRatioC1CmID As Guid
    Public Property DHGClQzRatioID As Guid
    Public Property DHGClQzRatioC1ClID As Guid
    Public Property DHGCdmsCPiID As Guid
    Public Property DHGCdmsCPsID As Guid
    Public Property DHGCdmsACPtID As Guid
    Public Property DHGCdmsACPnID As Guid
    Public Property DHGCdlsCPiID As Guid
    Public Property DHGCdlsCPsID As Guid
    Public Property DHGCdlsACPtID As Guid
    Public Property DHGCdlsACPnID As Guid
    Public Property DHGCdmsi1ID As Guid
    Public Property DHGCdmsi2ID As Guid
    Public Property DHGCdmsi3ID As Guid
    Public Property DHGCdms1ID As Guid
    Public Property DHGCdms2ID As Guid
    Public Property DHGCdms3ID As Guid
    Public Property DHGCdlsi1ID As Guid
    Public Property DHGCdlsi2ID As Guid
    Public Property DHGCdlsi3ID As Guid
    Public Property DHGCdls1ID As Guid
    Public Property DHGCdls2ID As Guid
    Public Property DHGCdls3ID As Guid
    Public Property DHGConcaveOffsetLateralID As Guid
    Public Property DHGConcaveOffsetMedialID As Guid
    Public Property DHGConcaveOffsetLateralVerticalID As Guid
    Public Property DHGConcaveOffsetMedialVerticalID As Guid
    Public Property DHGConcaveOffsetLateralLineID As Guid
    Public Property DHGConcaveOffsetMedialLineID As Guid
    Public Property DAHGmBottomID As Guid
    Public Property DAHGlBottomID As Guid
    Public Property DArch1GirthConcaveAngleLateralID As Guid
    Public Property DArch1GirthConcaveAngleMedialID As Guid
    Public Property DA1GCmQzRatioID As Guid
    Public Property DA1GCmQzRatioC1CmID As Guid
    Public Property DA1GClQzRatioID As Guid
    Public Property DA1GClQzRatioC1ClID As Guid
    Public Property DA1GCdmsCPiID As Guid
    Public Property DA1GCdmsCPsID As Guid
    Public Property DA1GCdmsACPtID As Guid
    Public Property DA1GCdmsACPnID As Guid
    Public Property DA1GCdlsCPiID As Guid
    Public Property DA1GCdlsCPsID As Guid
    Public Property DA1GCdlsACPtID As Guid
    Public Property DA1GCdlsACPnID As Guid
    Public Property DSA1mID As Guid
    Public Property DSA1mC1CsID As Guid
    Public Property DSA1lID As Guid
    Public Property DSA1lC1CsID As Guid
    Public Property DA1GCdmsi1ID As Guid
    Public Property DA1GCdmsi2ID As Guid
    Public Property DA1GCdmsi3ID As Guid
    Public Property DA1GCdms1ID As Guid
    Public Property DA1GCdms2ID As Guid
    Public Property DA1GCdms3ID As Guid
    Public Property DA1GCdlsi1ID As Guid
    Public Property DA1GCdlsi2ID As Guid
    Public Property DA1GCdlsi3ID As Guid
    Public Property DA1GCdls1ID As Guid
    Public Property DA1GCdls2ID As Guid
    Public Property DA1GCdls3ID As Guid
    Public Property DA1GConcaveOffsetLateralID As Guid
    Public Property DA1GConcaveOffsetMedialID As Guid
    Public Property DA1GConcaveOffsetLateralVerticalID As Guid
    Public Property DA1GConcaveOffsetMedialVerticalID As Guid
    Public Property DA1GConcaveOffsetLateralLineID As Guid
    Public Property DA1GConcaveOffsetMedialLineID As Guid
    Public Property DAA1GmBottomID As Guid
    Public Property DAA1GlBottomID As Guid
    Public Property DCACapHeightID As Guid
    Public Property DArch2GirthConcaveAngleLateralID As Guid
    Public Property DArch2GirthConcaveAngleMedialID As Guid
    Public Property DA2GCmQzRatioID As Guid
    Public Property DA2GCmQzRatioC1CmID As Guid
    Public Property DA2GClQzRatioID As Guid
    Public Property DA2GClQzRatioC1ClID As Guid
    Public Property DA2GCdmsCPiID As Guid
    Public Property DA2GCdmsCPsID As Guid
    Public Property DA2GCdmsACPtID As Guid
    Public Property DA2GCdmsACPnID As Guid
    Public Property DA2GCdlsCPiID As Guid
    Public Property DA2GCdlsCPsID As Guid
    Public Property DA2GCdlsACPtID As Guid
    Public Property DA2GCdlsACPnID As Guid
    Public Property DSA2mID As Guid
    Public Property DSA2mC1CsID As Guid
    Public Property DSA2lID As Guid
    Public Property DSA2lC1CsID As Guid
    Public Property DA2GCdmsi1ID As Guid
    Public Property DA2GCdmsi2ID As Guid
    Public Property DA2GCdmsi3ID As Guid
    Public Property DA2GCdmsi4ID As Guid
    Public Property DA2GCdms1ID As Guid
    Public Property DA2GCdms2ID As Guid
    Public Property DA2GCdms3ID As Guid
    Public Property DA2GCdlsi1ID As Guid
    Public Property DA2GCdlsi2ID As Guid
    Public Property DA2GCdlsi3ID As Guid
    Public Property DA2GCdlsi4ID As Guid
    Public Property DA2GCdls1ID As Guid
    Public Property DA2GCdls2ID As Guid
    Public Property DA2GCdls3ID As Guid
    Public Property DA2GConcaveOffsetLateralID As Guid
    Public Property DA2GConcaveOffsetMedialID As Guid
    Public Property DA2GConcaveOffsetLateralVerticalID As Guid
    Public Property DA2GConcaveOffsetMedialVerticalID As Guid
    Public Property DA2GConcaveOffsetLateralLineID As Guid
    Public Property DA2GConcaveOffsetMedialLineID As Guid
    Public Property DAA2GmBottomID As Guid
    Public Property DAA2GlBottomID As Guid
    Public Property DHCQRatioC1CmID As Guid
    Public Property DHCQRatioC1ClID As Guid
    Public Property DLastBackHeightID As Guid
    Public Property DSOID As Guid
    Public Property DSOC1CsID As Guid
    Public Property DAKcOOpID As Guid
    Public Property DAHeelBackTopID As Guid
    Public Property DAHeelBackBottomID As Guid
    Public Property DCHpsCPiID As Guid
    Public Property DCHpsCPsID As Guid
    Public Property DCHps1ID As Guid
    Public Property DCHps2ID As Guid
    Public Property DCHps3ID As Guid
    Public Property DToeThicknessID As Guid
    Public Property DAToeSpringExitID As Guid
    Public Property DBallBreakPointAngleID As Guid
    Public Property DToeExpansionAngleID As Guid
    Public Property DToeFilletRadID As Guid
    Public Property DToeFrontAdditionalAngleID As Guid
    Public Property DSPID As Guid
    Public Property DCVCPpID As Guid
    Public Property DCVCPaID As Guid
    Public Property DCV1ID As Guid
    Public Property DCV2ID As Guid
    Public Property DCV3ID As Guid
    Public Property DHQmQzRatioID As Guid
    Public Property DHQmQzRatioC1CmID As Guid
    Public Property DHQlQzRatioID As Guid
    Public Property DHQlQzRatioC1ClID As Guid
    Public Property DAHmCTopID As Guid
    Public Property DAHmCBottomID As Guid
    Public Property DAHlCTopID As Guid
    Public Property DAHlCBottomID As Guid
    Public Property DCHmsCPIID As Guid
    Public Property DCHmsCPSID As Guid
    Public Property DCHlsCPIID As Guid
    Public Property DCHlsCPSID As Guid
    Public Property DCHmCapCPiID As Guid
    Public Property DCHmCapCPSID As Guid
    Public Property DCHlCapCPiID As Guid
    Public Property DCHlCapCPsID As Guid
    Public Property DSHmID As Guid
    Public Property DSHmC1CsID As Guid
    Public Property DSHlID As Guid
    Public Property DSHlC1CsID As Guid
    Public Property DCHmCap1ID As Guid
    Public Property DCHmCap2ID As Guid
    Public Property DCHmCap3ID As Guid
    Public Property DCHlCap1ID As Guid
    Public Property DCHlCap2ID As Guid
    Public Property DCHlCap3ID As Guid
    Public Property DHCms1ID As Guid
    Public Property DHCms2ID As Guid
    Public Property DHCms3ID As Guid
    Public Property DHCls1ID As Guid
    Public Property DHCls2ID As Guid
    Public Property DHCls3ID As Guid
    Public Property DCHmACPiID As Guid
    Public Property DCHmACPsID As Guid
    Public Property DCHlACPiID As Guid
    Public Property DCHlACPsID As Guid
    Public Property DCAmACPiID As Guid
    Public Property DCAmACPsID As Guid
    Public Property DCAlACPiID As Guid
    Public Property DCAlACPsID As Guid
    Public Property DCDpExtensionCPiID As Guid
    Public Property DCDpExtensionCPsID As Guid
    Public Property DCHpExtensionCPiID As Guid
    Public Property DCHpExtensionCPsID As Guid
    Public Property DCHmA1ID As Guid
    Public Property DCHmA2ID As Guid
    Public Property DCHmA3ID As Guid
    Public Property DCHlA1ID As Guid
    Public Property DCHlA2ID As Guid
    Public Property DCHlA3ID As Guid
    Public Property DCAmA1ID As Guid
    Public Property DCAmA2ID As Guid
    Public Property DCAmA3ID As Guid
    Public Property DCAlA1ID As Guid
    Public Property DCAlA2ID As Guid
    Public Property DCAlA3ID As Guid
    Public Property DCDpExtension1ID As Guid
    Public Property DCDpExtension2ID As Guid
    Public Property DCDpExtension3ID As Guid
    Public Property DCHpExtension1ID As Guid
    Public Property DCHpExtension2ID As Guid
    Public Property DCHpExtension3ID As Guid
    Public Property DACHmATopID As Guid
    Public Property DACHmATopMultID As Guid
    Public Property DACHlATopID As Guid
    Public Property DACHlATopMultID As Guid
    Public Property DACAmATopID As Guid
    Public Property DACAmATopMultID As Guid
    Public Property DACAlATopID As Guid
    Public Property DACAlATopMultID As Guid
    Public Property DACDpExtensionTopID As Guid
    Public Property DACDpExtensionTopMultID As Guid
    Public Property DACHpExtensionTopID As Guid
    Public Property DACHpExtensionTopMultID As Guid
    Public Property DAQmQzRatioID As Guid
    Public Property DAQmQzRatioC1CmID As Guid
    Public Property DAQlQzRatioID As Guid
    Public Property DAQlQzRatioC1ClID As Guid
    Public Property DAAmCTopID As Guid
    Public Property DAAmCBottomID As Guid
    Public Property DAAlCTopID As Guid
    Public Property DAAlCBottomID As Guid
    Public Property DCAmsCPiID As Guid
    Public Property DCAmsCPsID As Guid
    Public Property DCAlsCPiID As Guid
    Public Property DCAlsCPsID As Guid
    Public Property DCAmCapCPiID As Guid
    Public Property DCAmCapCPSID As Guid
    Public Property DCAlCapCPiID As Guid
    Public Property DCAlCapCPsID As Guid
    Public Property DSAmID As Guid
    Public Property DSAmC1CsID As Guid
    Public Property DSAlID As Guid
    Public Property DSAlC1CsID As Guid
    Public Property DCAmCap1ID As Guid
    Public Property DCAmCap2ID As Guid
    Public Property DCAmCap3ID As Guid
    Public Property DCAlCap1ID As Guid
    Public Property DCAlCap2ID As Guid
    Public Property DCAlCap3ID As Guid
    Public Property DACms1ID As Guid
    Public Property DACms2ID As Guid
    Public Property DACms3ID As Guid
    Public Property DACls1ID As Guid
    Public Property DACls2ID As Guid
    Public Property DACls3ID As Guid
    Public Property DTmCSThetaID As Guid
    Public Property DTmCSThetaC1CsID As Guid
    Public Property DTmCSRID As Guid
    Public Property DTmCSRC1CmID As Guid
    Public Property DTmCSsLineAngleID As Guid
    Public Property DTmFilletRadLabelID As Guid
    Public Property DTmCSRadiusID As Guid
    Public Property DTmCSExitAngleID As Guid
    Public Property DSTmID As Guid
    Public Property DTlCSThetaID As Guid
    Public Property DTlCSThetaC1CsID As Guid
    Public Property DTlCSRID As Guid
    Public Property DTlCSRC1ClID As Guid
    Public Property DTlCSsLineAngleID As Guid
    Public Property DTlFilletRadLabelID As Guid
    Public Property DTlCSRadiusID As Guid
    Public Property DTlCSExitAngleID As Guid
    Public Property DSTlID As Guid
    Public Property DTaCSThetaID As Guid
    Public Property DTaCSThetaC1CsID As Guid
    Public Property DTaCSRID As Guid
    Public Property DTaCSRC1CmID As Guid
    Public Property DTaCSRC1ClID As Guid
    Public Property DTaCSsLineAngleID As Guid
    Public Property DTaFilletRadLabelID As Guid
    Public Property DTaCSRadiusID As Guid
    Public Property DSTaID As Guid
    Public Property DSMmID As Guid
    Public Property DSMlID As Guid
    Public Property DSMmC1CsID As Guid
    Public Property DSMlC1CsID As Guid
    Public Property DMmCSThetaID As Guid
    Public Property DMmCSThetaC1CsID As Guid
    Public Property DMmCSRID As Guid
    Public Property DMmCSRC1CmID As Guid
    Public Property DMmCSstartAngleID As Guid
    Public Property DMmCSendAngleID As Guid
    Public Property DMlCSThetaID As Guid
    Public Property DMlCSThetaC1CsID As Guid
    Public Property DMlCSRID As Guid
    Public Property DMlCSRC1ClID As Guid
    Public Property DC1CmpCPpID As Guid
    Public Property DC1CmpCPaID As Guid
    Public Property DC1ClpCPpID As Guid
    Public Property DC1ClpCPaID As Guid
    Public Property DC1CmaCPpID As Guid
    Public Property DC1CmaCPaID As Guid
    Public Property DC1ClaCPpID As Guid
    Public Property DC1ClaCPaID As Guid
    Public Property DC1Cmp1ID As Guid
    Public Property DC1Cmp2ID As Guid
    Public Property DC1Cmp3ID As Guid
    Public Property DC1Clp1ID As Guid
    Public Property DC1Clp2ID As Guid
    Public Property DC1Clp3ID As Guid
    Public Property DC1Cma1ID As Guid
    Public Property DC1Cma2ID As Guid
    Public Property DC1Cma3ID As Guid
    Public Property DC1Cla1ID As Guid
    Public Property DC1Cla2ID As Guid
    Public Property DC1Cla3ID As Guid
    Public Property DCLTWPointedToeMedialExitAngleID As Guid
    Public Property DCLTWPointedToeLateralExitAngleID As Guid
    Public Property DCLTWPointedToeArcPlaneTiltAngleLateralID As Guid
    Public Property DCLTWPointedToeArcPlaneTiltAngleMedialID As Guid
    Public Property DCLTWPointedToeLateralStartYawAngleID As Guid
    Public Property DCLTWPointedToeLateralStartPitchAngleID As Guid
    Public Property DCLTWPointedToeMedialStartYawAngleID As Guid
    Public Property DCLTWPointedToeMedialStartPitchAngleID As Guid
    Public Property DCLTWRound2ToeArcPlaneTiltAngleLateralID As Guid
    Public Property DCLTWRound2ToeArcPlaneTiltAngleMedialID As Guid
    Public Property DA1CAnteriorMedialzID As Guid
    Public Property DA1CAnteriorMedialyID As Guid
    Public Property DA1CAnteriorLateralzID As Guid
    Public Property DA1CAnteriorLateralyID As Guid
    Public Property DTCSFmsCPiID As Guid
    Public Property DTCSFmsCPsID As Guid
    Public Property DTCSFlsCPiID As Guid
    Public Property DTCSFlsCPsID As Guid
    Public Property DTCSFm1ID As Guid
    Public Property DTCSFm2ID As Guid
    Public Property DTCSFm3ID As Guid
    Public Property DTCSFl1ID As Guid
    Public Property DTCSFl2ID As Guid
    Public Property DTCSFl3ID As Guid
    Public Property DATCSFmsID As Guid
    Public Property DATCSFlsID As Guid
    '###################################### Xz plane base points ##########################################

    Public Property HCQ As Point3d
    Public Property Op As Point3d
    Public Property Kp As Point3d
    Public Property Mc As Point3d
    ''' <summary>
    ''' Imxy through Tcxy are Point3d values stored independently: moving Tmxy does not move Tmcxy
    ''' or any curve built through it. Point3d compares exactly with =, so two points computed by
    ''' different routes that differ by 1e-12 compare unequal. Point3d.EpsilonEquals, or DistanceTo
    ''' checked against a tolerance, handles that case.
    ''' </summary>
    Public Property Imxy As Point3d
    Public Property Ilxy As Point3d
    Public Property Icxy As Point3d
    Public Property Icxz As Point3d
    Public Property Mmxy As Point3d
    Public Property Mmcxy As Point3d
    Public Property Mlxy As Point3d
    Public Property Mlcxy As Point3d
    Public Property Mcxy As Point3d
    Public Property MPJ1S As Point3d
    Public Property MPJ5S As Point3d
    Public Property Mm As Point3d
    Public Property Ml As Point3d
    Public Property Hmxy As Point3d
    Public Property Hlxy As Point3d
    Public Property Hfxy As Point3d
    Public Property Hcxy As Point3d
    Public Property Tmxy As Point3d
    Public Property Tmcxy As Point3d
    Public Property Tlxy As Point3d
    Public Property Tlcxy As Point3d
    Public Property Tcxy As Point3d

    'ExperimentalReplacements
    Public Property Oxy As Point3d
    Public Property Pxy As Point3d
    Public Property Qxy As Point3d

    'XyExtremityReplacementPoints'
    Public Property CToepxzMidPoint As Point3d
    Public Property CToepxzStraightMidPoint As Point3d
    Public Property FirstContourHp As Point3d

    Public Property FirstContourDp As Point3d
    Public Property FirstContourHm As Point3d
    Public Property FirstContourHl As Point3d


    Public Property FirstContourAm As Point3d
    Public Property FirstContourAl As Point3d

    Public Property FirstContourIGCm As Point3d
    Public Property FirstContourIGCl As Point3d
    Public Property FirstContourWGCl As Point3d
    Public Property FirstContourW2GCm As Point3d
    Public Property FirstContourW2GCl As Point3d
    Public Property FirstContourHGCm As Point3d
    Public Property FirstContourHGCl As Point3d

    Public Property FirstContourA1GCm As Point3d
    Public Property FirstContourA1GCl As Point3d
    Public Property FirstContourA2GCm As Point3d
    Public Property FirstContourA2GCl As Point3d

    Public Property FirstContourMmCSE As Point3d
    Public Property FirstContourMlCSE As Point3d
    Public Property FirstContourTmCSFilletE As Point3d

    Public Property FirstContourTlCSFilletE As Point3d

    Public Property SquareToeCornerPointOffsetMedial As Point3d
    Public Property SquareToeCornerPointOffsetLateral As Point3d

    Public Property TmLocalPlaneCDpIntersection As Geometry.Point3d
    Public Property TlLocalPlaneCDpIntersection As Geometry.Point3d
    ''' <summary>
    ''' These Private Double fields start at 0.0 and can be written only by Last's own code. They
    ''' are not part of the property surface that callers set, yet Serializable still includes them,
    ''' so a restored instance carries the last values they held.
    ''' </summary>
    Private MmCSHDiff As Double
    Private MmCSVDiff As Double
    Private MlCSHDiff As Double
    Private MlCSVDiff As Double
    Private TmCSHDiff As Double
    Private TmCSVDiff As Double
    Private TlCSHDiff As Double
    Private TlCSVDiff As Double

    Private TaCSHDiff As Double
    Private TaCSVDiff As Double
    ''' <summary>
    ''' TestVariable and the Roll4PointInterpolation values are ordinary public Doubles: any caller
    ''' may write them, and nothing clamps them to a range, so 1.5 or -0.2 is stored as given. Each
    ''' one is saved with the rest of the state.
    ''' </summary>
    Public Property TestVariable As Double
    Public Property Roll4PointInterpolationPoster As Double
    Public Property Roll4PointInterpolationAnterior As Double
    ''' <summary>
    ''' ArchPlanePositionPercentage and ToePlanePositionPercentage have no range check and share the
    ''' scale question of the other Percent members. Assigning either one moves neither
    ''' ArchLocalPlane nor any other plane.
    ''' </summary>
    Public Property ArchPlanePositionPercentage As Double

    Public Property ToePlanePositionPercentage As Double
    ''' <summary>
    ''' Plane is a structure whose default has a zero origin and all-zero axes, so an unset plane is
    ''' not a usable plane. Mutating calls such as Rotate on the property change only a copy; assign
    ''' the result back.
    ''' Plane is a RhinoCommon structure, so reading this or any other Plane property returns a
    ''' copy. Calling a mutating method such as Transform on that copy leaves the stored plane
    ''' unchanged, so assign the changed plane back. A Plane property that was never assigned holds
    ''' the zero-filled structure, whose axes are zero vectors. That is not a valid plane, and it is
    ''' not Plane.Unset either.
    ''' </summary>
    Public Property CAStLocalPlane As Plane
    Public Property TCSFLocalPlane As Plane
    Public Property TmCSLocalPlane As Plane
    Public Property TlCSLocalPlane As Plane
    Public Property TaCSLocalPlane As Plane
    Public Property MmCSLocalPlane As Plane
    Public Property MlCSLocalPlane As Plane
    Public Property HeelLocalPlane As Plane
    Public Property HeelGirthLocalPlane As Plane
    Public Property Arch1GirthLocalPlane As Plane
    Public Property Arch2GirthLocalPlane As Plane
    Public Property ArchLocalPlane As Plane
    Public Property InstepGirthLocalPlane As Plane
    Public Property WaistGirthLocalPlane As Plane
    Public Property Waist2GirthLocalPlane As Plane
    Public Property BallGirthLocalPlane As Plane
    Public Property CLtLocalPlane As Plane
    Public Property LongHeelGirthPlane As Plane
    Public Property ShortHeelGirthPlane As Plane
    ''' <summary>
    ''' The LocalString properties are stored apart from the planes beside them. Setting a plane
    ''' does not refresh its string.
    ''' These strings hold Nothing until assigned, not an empty string. VB's = operator treats
    ''' Nothing as equal to "", but calling a String method on Nothing throws a
    ''' NullReferenceException.
    ''' </summary>
    Public Property Arch2GirthLocalString As String
    Public Property ArchLocalString As String
    Public Property InstepGirthLocalString As String
    Public Property WaistGirthLocalString As String
    Public Property Waist2GirthLocalString As String
    Public Property BallGirthLocalString As String
    Public Property CLtLocalString As String
    Public Property LongHeelGirthString As String
    Public Property ShortHeelGirthString As String
    ''' <summary>
    ''' C1CPointedToeArcPlane, CLTWSquareToeArcMedialPlane and C1CSquareToeArcLateralPlane are
    ''' stored separately from the Arc members PointedToeArcMedial, CLTWSquareToeArcMedialPosterior
    ''' and C1CSquareToeArcLateralPosterior, even though every Arc carries its own Arc.Plane.
    ''' Updating one of these planes leaves the arc's plane unchanged, and the reverse is also true.
    ''' </summary>
    Public Property C1CPointedToeArcPlane As Plane
    Public Property CLTWSquareToeArcMedialPlane As Plane
    Public Property C1CSquareToeArcLateralPlane As Plane
    ''' <summary>
    ''' Comparing two of these viewing planes with = tests origin and axes exactly. Planes built by
    ''' different arithmetic that agree to within 1e-10 therefore still compare unequal, and
    ''' Plane.EpsilonEquals takes a tolerance for that case.
    ''' </summary>
    Public Property CLbxyViewingPlane As Plane
    Public Property TCSFViewingPlane As Plane
    Public Property TmCSViewingPlane As Plane
    Public Property TlCSViewingPlane As Plane
    Public Property TaCSViewingPlane As Plane
    Public Property MmCSViewingPlane As Plane
    Public Property MlCSViewingPlane As Plane
    Public Property HeelViewingPlane As Plane
    Public Property ArchViewingPlane As Plane
    Public Property InstepGirthViewingPlane As Plane
    Public Property WaistGirthViewingPlane As Plane
    Public Property Waist2GirthViewingPlane As Plane
    Public Property HeelGirthViewingPlane As Plane

    Public Property Arch1GirthViewingPlane As Plane
    Public Property Arch2GirthViewingPlane As Plane
    Public Property BallGirthViewingPlane As Plane
    Public Property CLtViewingPlane As Plane
    Public Property ProfileViewingPlane As Plane
    Public Property C1CViewingPlaneMedial As Plane
    Public Property C1CViewingPlaneLateral As Plane
    Public Property C1CViewingPlaneSuperior As Plane
    Public Property CLBWAndCLTWViewingPlaneMedial As Plane
    Public Property CLBWAndCLTWViewingPlaneLateral As Plane
    Public Property CLBWAndCLTWViewingPlaneSuperior As Plane
    Public Property CAStViewingPlane As Plane
    ''' <summary>
    ''' Mirrored and Positioned record state only. Setting them does not mirror or move any
    ''' geometry.
    ''' Both flags start as False and change only when assigned; no property here sets them as a
    ''' side effect.
    ''' </summary>
    Public Property Mirrored As Boolean
    Public Property Positioned As Boolean
    '######################################################################## Allowance Var ########################################################################

    Public Property InsertDepth As Double
    Public Property InsertDepthAtHeel As Double
    Public Property InsertDepthAtToe As Double

    Public Property LastBottomDrop As Double
    Public Property LastBackCurvatureX As Double
    ''' <summary>
    ''' IntendedSockThickness and SockThickness, below the allowance block, are separate fields.
    ''' Setting either one leaves the other untouched, and neither feeds any Allowance member
    ''' automatically.
    ''' </summary>
    Public Property IntendedSockThickness As Double

    '######################################################################## Actual Last Dimension ########################################################################
    Public Property AllowanceLengthSock As Double
    Public Property AllowanceLengthAnteriorSpace As Double
    Public Property AllowanceHeelWidth As Double
    Public Property AllowanceHeelWidthSock As Double
    Public Property AllowanceHeelWidthSpace As Double
    Public Property AllowanceBallWidthPerp As Double
    Public Property AllowanceBallWidthSock As Double
    Public Property AllowanceBallWidthSpace As Double
    Public Property AllowanceBallLineAngle As Double
    ''' <summary>
    ''' AllowanceBallGirth sits beside Sock, Space and FeatherEdge members, but no property here
    ''' sums them. Suppose AllowanceBallGirthSock is 2.0, AllowanceBallGirthSpace is 3.0 and
    ''' AllowanceBallGirthFeatherEdge is 1.0. AllowanceBallGirth still holds its own value, 0.0 on a
    ''' new instance, not 6.0, so any total has to be computed and assigned by code.
    ''' </summary>
    Public Property AllowanceBallGirth As Double
    Public Property AllowanceBallGirthSock As Double
    Public Property AllowanceBallGirthSpace As Double
    Public Property AllowanceBallGirthFeatherEdge As Double
    Public Property AllowanceInstepGirth As Double
    Public Property AllowanceInstepGirthSock As Double
    Public Property AllowanceInstepGirthSpace As Double
    Public Property AllowanceInstepGirthFeatherEdge As Double
    Public Property AllowanceInstepGirthFillup As Double
    Public Property AllowanceWaistGirth As Double
    Public Property AllowanceWaistGirthSock As Double
    Public Property AllowanceWaistGirthSockLining As Double
    Public Property AllowanceWaistGirthFeatherEdge As Double
    Public Property AllowanceWaistGirthFillup As Double
    Public Property AllowanceWaist2Girth As Double
    Public Property AllowanceWaist2GirthSock As Double
    Public Property AllowanceWaist2GirthSockLining As Double
    Public Property AllowanceWaist2GirthFeatherEdge As Double
    Public Property AllowanceWaist2GirthFillup As Double
    Public Property AllowanceHeelHeight As Double
    Public Property AllowanceToeSpring As Double
    Public Property SockThickness As Double
    ''' <summary>
    ''' SockType and LastStyle are free Strings with no list of allowed values here. An unset one is
    ''' Nothing.
    ''' SockType, LastStyle and SizingSystem also start as Nothing. They accept any text, with no
    ''' check against a fixed list.
    ''' </summary>
    Public Property SockType As String
    Public Property LastStyle As String
    '######################################################################## Totals ########################################################################
    Public Property TotalMaterialThicknessUnderBall As Double
    Public Property TotalMaterialThicknessUnderToe As Double
    Public Property TotalMaterialThicknessOnLastSides As Double
    Public Property TotalMaterialThicknessOnHeelSides As Double
    Public Property HeelGapTotal As Double
    '######################################################################## Overall Dimension Group ########################################################################
    Public Property FunctionalLength As Double
    Public Property SizingSystem As String
    ''' <summary>
    ''' SizeIndex and WidthIndex are Integers. Assigning a Double rounds to the nearest even on
    ''' halves, so 7.5 stores 8 and 8.5 also stores 8.
    ''' SizeIndex and WidthIndex default to 0 and accept any Integer, negative values included.
    ''' </summary>
    Public Property SizeIndex As Integer
    Public Property WidthIndex As Integer
    ''' <summary>
    ''' Length, OverallLastLength and FunctionalLength are three separate Doubles. Assigning Length
    ''' does not change OverallLastLength, and the DLength dimension follows neither. After partial
    ''' updates they can disagree, so the reading code must pick the one it means.
    ''' </summary>
    Public Property Length As Double
    Public Property OverallLastLength As Double
    Public Property CAStLength As Double
    ''' <summary>
    ''' Each Mult member, CAStLengthMult among them, starts at 0.0, not 1.0. Any product formed with
    ''' an unassigned Mult is therefore zero: 120.0 × 0.0 = 0.0. Nothing here multiplies a value by
    ''' its Mult, and assigning the Mult does not change the value it sits beside.
    ''' </summary>
    Public Property CAStLengthMult As Double
    Public Property CAStWidth As Double
    Public Property CAStWidthMult As Double
    Public Property CAStHeight As Double
    Public Property CAStHeightMult As Double
    Public Property CAStForwardOffset As Double
    Public Property CAStForwardOffsetMult As Double
    Public Property CAStMedialOffset As Double
    Public Property CAStMedialOffsetMult As Double
    Public Property AnkleGirth As Double
    ''' <summary>
    ''' AnkleGirth and AnkleGirthAlt, like every Girth and GirthAlt pair below, are independent.
    ''' Neither is a fallback that the class substitutes when the other is 0.0.
    ''' </summary>
    Public Property AnkleGirthAlt As Double
    Public Property LongHeelGirth As Double
    Public Property LongHeelGirthAlt As Double
    ''' <summary>
    ''' LongHeelGirthOfLastTrimmedByOrthotic is separate from LongHeelGirth and LongHeelGirthAlt.
    ''' Trimming a Brep updates none of the three.
    ''' </summary>
    Public Property LongHeelGirthOfLastTrimmedByOrthotic As Double
    Public Property ShortHeelGirth As Double
    Public Property ShortHeelGirthAlt As Double
    Public Property BallGirth As Double
    Public Property BallGirthAlt As Double
    Public Property BallGirthMult As Double
    Public Property InstepGirth As Double
    Public Property InstepGirthAlt As Double
    Public Property InstepGirthMult As Double
    ''' <summary>
    ''' InstepGirthHeight and BallGirthHeight are stand-alone Doubles, not read from any curve or
    ''' point. Setting the GradeToeBoxHeightWithBallGirthHeight flag near the top does not alter
    ''' BallGirthHeight.
    ''' </summary>
    Public Property InstepGirthHeight As Double
    Public Property BallGirthHeight As Double

    Public Property WaistGirth As Double
    Public Property WaistGirthAlt As Double
    Public Property WaistGirthMult As Double
    Public Property Waist2Girth As Double
    Public Property ArchGirth As Double
    Public Property ArchGirthAlt As Double
    Public Property ArchGirthMult As Double
    Public Property HeelWidth As Double
    Public Property HeelWidthMult As Double
    Public Property OverallHeelWidth As Double
    Public Property BallWidthPerp As Double


    ''' <summary>
    ''' BallWidth, BallWidthPerp, OverallBallWidth and OverallBallWidthPerp are four separate
    ''' values, and MedialBallWidthPerp plus LateralBallWidthPerp is not added into any of them.
    ''' With 45.0 and 50.0 stored on the two sides, BallWidthPerp stays whatever was assigned; it
    ''' does not become 95.0.
    ''' </summary>
    Public Property BallWidth As Double
    Public Property BallWidthMult As Double
    Public Property OverallBallWidth As Double
    Public Property OverallBallWidthPerp As Double

    Public Property MedialBallWidthPerp As Double
    Public Property LateralBallWidthPerp As Double

    ''' <summary>
    ''' These PointIndexToMove values are Integers starting at 0. If they are used as zero-based
    ''' indexes, an unset value points at the first item and cannot be told apart from a chosen
    ''' first point.
    ''' The index properties are plain Integers with no range check and a default of 0. Nothing here
    ''' ties them to the point count of any curve, so a caller must bound them before indexing.
    ''' </summary>
    Public Property MedialSurfacingCurvePointIndexToMove As Integer
    ''' <summary>
    ''' The MaxPercent members have no range check. If code takes that share of BallGirth, 2 read on
    ''' a 0 to 100 scale of a 240.0 girth is 4.8, while the same 2 read as a fraction is 480.0. The
    ''' PointIndexToMove beside each one has no tie to it, so changing one leaves the other as it
    ''' was.
    ''' </summary>
    Public Property MedialSurfacingCurveMaxPercentOfBallGirthToMove As Double
    Public Property MedialInstepSurfacingCurvePointIndexToMove As Integer
    Public Property MedialInstepSurfacingCurveMaxPercentOfInstepGirthToMove As Double

    Public Property LateralSurfacingCurvePointIndexToMove As Integer
    Public Property LateralSurfacingCurveMaxPercentOfBallGirthToMove As Double
    Public Property LateralInstepSurfacingCurvePointIndexToMove As Integer
    Public Property LateralInstepSurfacingCurveMaxPercentOfInstepGirthToMove As Double

    Public Property HeelHeight As Double
    Public Property HeelHeightMult As Double
    ''' <summary>
    ''' ToeStyleNumber is a Double, so a Select Case or = test against whole numbers works only
    ''' while the stored value is exactly that number. 3.0 matches Case 3, but a value computed as
    ''' 2.9999999999999996 does not. Math.Round applied before comparing removes that gap.
    ''' </summary>
    Public Property ToeStyleNumber As Double
    Public Property ThongGrooveWidth As Double
    Public Property ThongGrooveWidthMult As Double
    Public Property FrontalDistanceFromCentralAxis As Double
    Public Property FrontalDistanceFromCentralAxisMult As Double
    Public Property SagittalDistanceFromMPJ1S As Double
    Public Property SagittalDistanceFromMPJ1SMult As Double
    Public Property ChopToeDistance As Double
    Public Property ChopToeDistanceMult As Double
    Public Property ChopToeAngle As Double
    ''' <summary>
    ''' WedgeAngle, WedgeAngleMult, the DWedgeAngle dimension and the ManualWedgeAngle flag are four
    ''' separate stores. Setting ManualWedgeAngle True does not lock WedgeAngle, and writing
    ''' WedgeAngle neither flips the flag nor updates the dimension's text.
    ''' </summary>
    Public Property WedgeAngle As Double
    Public Property WedgeAngleMult As Double
    Public Property HeelSeatLength As Double
    Public Property HeelSeatLengthMult As Double
    Public Property HeelSeatDrop As Double
    Public Property HeelSeatDropMult As Double
    Public Property ToeSpring As Double
    Public Property ToeSpringMult As Double

    Public Property OHc As Double
    Public Property OTc As Double

    Public Property ArchLength As Double
    Public Property ArchLengthMult As Double
    Public Property OverallArchLength As Double
    Public Property InstepLength As Double
    Public Property InstepLengthMult As Double

    Public Property MedialArchLength As Double
    Public Property CApxzCPp As Double
    Public Property CApxzCPa As Double
    Public Property CApmCPp As Double
    Public Property CApmCPa As Double
    Public Property CAplCPp As Double
    Public Property CAplCPa As Double

    Public Property HmHf As Double
    Public Property HlHf As Double
    Public Property HlHfMult As Double
    Public Property MlMlc As Double
    Public Property MlMlcMult As Double
    Public Property MmMmc As Double
    Public Property MmMmcMult As Double

    Public Property TlTlc As Double
    Public Property TlTlcMult As Double
    Public Property TmTmc As Double
    Public Property TmTmcMult As Double
    Public Property IlIc As Double
    Public Property IlIcMult As Double
    Public Property ImIc As Double
    Public Property ImIcMult As Double
    Public Property APMcMm As Double
    Public Property HeelAxisAngle As Double
    Public Property HeelAxisAngleMult As Double
    '######################################################################## Plantar Angular Dimension ########################################################################
    Public Property HcHf As Double
    Public Property APTcTm As Double
    Public Property Poffset As Double
    Public Property PoffsetMult As Double
    Public Property AHm As Double
    Public Property AHl As Double
    Public Property AIm As Double
    Public Property AIl As Double
    Public Property AMm As Double
    Public Property AMl As Double
    Public Property ATm As Double
    Public Property ATl As Double
    Public Property AQl As Double
    Public Property AQm As Double
    Public Property AHmMult As Double
    Public Property AHlMult As Double
    Public Property AImMult As Double
    Public Property AIlMult As Double
    Public Property AMmMult As Double
    Public Property AMlMult As Double
    Public Property ATmMult As Double
    Public Property ATlMult As Double
    Public Property AQlMult As Double
    Public Property AQmMult As Double
    Public Property CHMxyCPp As Double
    Public Property CHMxyCPa As Double
    Public Property CHlxyCPp As Double
    Public Property CHlxyCPa As Double
    Public Property CAmpxyCPp As Double
    Public Property CAmpxyCPa As Double
    Public Property CAmaxyCPp As Double
    Public Property CAmaxyCpa As Double
    Public Property CAlpxyCPp As Double
    Public Property CAlpxyCPa As Double
    Public Property CAlaxyCPp As Double
    Public Property CAlaxyCpa As Double
    Public Property CTmxyCPp As Double
    Public Property CTmxyCPa As Double
    Public Property CTlxyCPp As Double
    Public Property CTlxyCPa As Double
    Public Property CTmaxyCPp As Double
    Public Property CTmaxyCPa As Double
    Public Property CTlaxyCPp As Double
    Public Property CTlaxyCPa As Double
    Public Property TmxyCornerX As Double
    Public Property TmxyCornerXMult As Double
    Public Property TmxyCornerY As Double
    Public Property TmxyCornerYMult As Double
    Public Property TlxyCornerX As Double
    Public Property TlxyCornerXMult As Double
    Public Property TlxyCornerY As Double
    Public Property TlxyCornerYMult As Double
    Public Property MmxyArcRad As Double
    Public Property MmxyArcRadMult As Double
    Public Property AMm2 As Double
    Public Property AMm2Mult As Double
    Public Property ATmEnd As Double
    Public Property ATmEndMult As Double
    Public Property TmxyCornerFilletRad As Double
    Public Property TmxyCornerFilletRadMult As Double
    Public Property MlxyArcRad As Double
    Public Property MlxyArcRadMult As Double
    Public Property AMl2 As Double
    Public Property AMl2Mult As Double
    Public Property ATlEnd As Double
    Public Property ATlEndMult As Double
    Public Property TlxyCornerFilletRad As Double
    Public Property TlxyCornerFilletRadMult As Double
    Public Property CLTWmCornerX As Double
    Public Property CLTWmCornerY As Double
    Public Property CLTWlCornerX As Double
    Public Property CLTWlCornerY As Double
    Public Property CLTWmCornerXMult As Double
    Public Property CLTWmCornerYMult As Double
    Public Property CLTWlCornerXMult As Double
    Public Property CLTWlCornerYMult As Double
    Public Property TaxyPointFilletRad As Double
    Public Property TaxyPointFilletRadMult As Double
    ''' <summary>
    ''' CLTWPointedToeRad and the two SquareToe radii start at 0.0. An Arc or Circle built with
    ''' radius 0 is not valid in RhinoCommon (IsValid returns False), so each needs a positive value
    ''' before it feeds arc construction. Their Mult partners start at 0.0 as well.
    ''' </summary>
    Public Property CLTWPointedToeRad As Double
    Public Property CLTWPointedToeRadMult As Double
    Public Property CLTWSquareToeMedialRad As Double
    Public Property CLTWSquareToeMedialRadMult As Double
    Public Property CLTWSquareToeLateralRad As Double
    Public Property CLTWSquareToeLateralRadMult As Double
    Public Property LastTopSwingAngle As Double
    Public Property LastTopSwingAngleMult As Double
    Public Property LastTopLength As Double
    Public Property LastTopLengthMult As Double
    ''' <summary>
    ''' DorsalAngleAtIP is independent of the AutoDorsalAngleAtIp flag near the top. Switching the
    ''' flag on neither computes nor clears this angle, and DorsalAngleAtIPMult, which starts at
    ''' 0.0, is likewise untouched.
    ''' </summary>
    Public Property DorsalAngleAtIP As Double
    Public Property DorsalAngleAtIPMult As Double

    ''' <summary>
    ''' The ToeWallCurveExitAngle values and their Mult partners keep the same numbers however
    ''' ToeWallParametersRelativeToToeSpring or ManualToeWallCurveExitAngles is set. Any
    ''' reinterpretation relative to ToeSpring is left to the code that reads them.
    ''' </summary>
    Public Property ToeWallCurveExitAngleVl As Double
    Public Property ToeWallCurveExitAngleVlMult As Double
    Public Property ToeWallCurveExitAngleHl As Double
    Public Property ToeWallCurveExitAngleHlMult As Double

    Public Property ToeWallCurveExitAngleVm As Double
    Public Property ToeWallCurveExitAngleVmMult As Double
    Public Property ToeWallCurveExitAngleHm As Double
    Public Property ToeWallCurveExitAngleHmMult As Double
    Public Property LastTopOffset As Double
    Public Property LastTopOffsetMult As Double
    Public Property LastTopWidth As Double
    Public Property LastTopWidthMult As Double
    Public Property LastTopTransition As Double
    Public Property LastTopTransitionMult As Double
    Public Property LastTopLateralOffset As Double
    Public Property LastTopLateralOffsetMult As Double
    Public Property CLTCmpCPp As Double
    Public Property CLTCmpCPa As Double
    Public Property CLTCmaCPp As Double
    Public Property CLTCmaCPa As Double
    Public Property CLTClpCPp As Double
    Public Property CLTClpCPa As Double
    Public Property CLTClaCPp As Double
    Public Property CLTClaCPa As Double

    Public Property CASTCmpCPp As Double
    Public Property CASTCmpCPa As Double
    Public Property CASTCmaCPp As Double
    Public Property CASTCmaCPa As Double
    Public Property CASTClpCPp As Double
    Public Property CASTClpCPa As Double
    Public Property CASTClaCPp As Double
    Public Property CASTClaCPa As Double
    ''' <summary>
    ''' MPJ1sQzRatio and MPJ5sQzRatio are unconstrained Doubles. A ratio of 0.0, the default, used
    ''' as a divisor yields Infinity (5.0 / 0.0) rather than an exception, so any division by them
    ''' should test for zero first.
    ''' </summary>
    Public Property MPJ1sQzRatio As Double
    Public Property MPJ5sQzRatio As Double
    Public Property MmRollHeight As Double
    Public Property MmRollHeightMult As Double
    Public Property MlRollHeight As Double
    Public Property MlRollHeightMult As Double

    Public Property AOGMcMp As Double
    Public Property BGCdmsCPi As Double
    Public Property BGCdmsCPs As Double
    Public Property BGCdlsCPi As Double
    Public Property BGCdlsCPs As Double
    Public Property InstepGirthConcaveAngleLateral As Double
    Public Property InstepGirthConcaveAngleLateralMult As Double
    Public Property InstepGirthConcaveAngleMedial As Double
    Public Property InstepGirthConcaveAngleMedialMult As Double
    Public Property AW3cIcIp As Double
    Public Property IGCmQz As Double
    Public Property IGCmQzMult As Double
    Public Property IGClQz As Double
    Public Property IGClQzMult As Double
    Public Property IGCdmsCPi As Double
    Public Property IGCdmsCPs As Double
    Public Property IGCdmsACPt As Double
    Public Property IGCdmsACPn As Double
    Public Property IGCdlsCPi As Double
    Public Property IGCdlsCPs As Double
    Public Property IGCdlsACPt As Double
    Public Property IGCdlsACPn As Double
    Public Property SIm As Double
    Public Property SImMult As Double
    Public Property SIl As Double
    Public Property SIlMult As Double
    Public Property IGConcaveOffsetLateral As Double
    Public Property IGConcaveOffsetMedial As Double
    Public Property IGConcaveOffsetLateralMult As Double
    Public Property IGConcaveOffsetMedialMult As Double
    Public Property IGConcaveOffsetLateralVertical As Double
    Public Property IGConcaveOffsetMedialVertical As Double
    Public Property IGConcaveOffsetLateralVerticalMult As Double
    Public Property IGConcaveOffsetMedialVerticalMult As Double
    Public Property AIGmBottom As Double
    Public Property AIGmBottomMult As Double
    Public Property AIGlBottom As Double
    ''' <summary>
    ''' InstepGirthPlaneAngle, like WaistGirthPlaneAngle and Waist2GirthPlaneAngle, is a bare Double
    ''' kept apart from the Plane members of similar name. Rotating InstepGirthLocalPlane does not
    ''' update the angle, and assigning the angle does not rotate the plane.
    ''' </summary>
    Public Property InstepGirthPlaneAngle As Double

    Public Property WaistGirthConcaveAngleLateral As Double
    Public Property WaistGirthConcaveAngleLateralMult As Double
    Public Property WaistGirthConcaveAngleMedial As Double
    Public Property WaistGirthConcaveAngleMedialMult As Double
    Public Property WGCmQz As Double
    Public Property WGCmQzMult As Double
    Public Property WGClQz As Double
    Public Property WGClQzMult As Double
    Public Property WGCdmsCPi As Double
    Public Property WGCdmsCPs As Double
    Public Property WGCdmsACPt As Double
    Public Property WGCdmsACPn As Double
    Public Property WGCdlsCPi As Double
    Public Property WGCdlsCPs As Double
    Public Property WGCdlsACPt As Double
    Public Property WGCdlsACPn As Double
    Public Property SWm As Double
    Public Property SWmMult As Double
    Public Property SWl As Double
    Public Property SWlMult As Double
    Public Property WGConcaveOffsetLateral As Double
    Public Property WGConcaveOffsetLateralMult As Double
    Public Property WGConcaveOffsetMedial As Double
    Public Property WGConcaveOffsetMedialMult As Double
    Public Property WGConcaveOffsetLateralVertical As Double
    Public Property WGConcaveOffsetLateralVerticalMult As Double
    Public Property WGConcaveOffsetMedialVertical As Double
    Public Property WGConcaveOffsetMedialVerticalMult As Double
    Public Property AWGmBottom As Double
    Public Property AWGmBottomMult As Double
    Public Property AWGlBottom As Double
    Public Property WaistGirthPlaneAngle As Double

    Public Property Waist2GirthConcaveAngleLateral As Double
    Public Property Waist2GirthConcaveAngleLateralMult As Double
    Public Property Waist2GirthConcaveAngleMedial As Double
    Public Property Waist2GirthConcaveAngleMedialMult As Double
    Public Property W2GCmQz As Double
    Public Property W2GCmQzMult As Double
    Public Property W2GClQz As Double
    Public Property W2GClQzMult As Double
    Public Property W2GCdmsCPi As Double
    Public Property W2GCdmsCPs As Double
    Public Property W2GCdmsACPt As Double
    Public Property W2GCdmsACPn As Double
    Public Property W2GCdlsCPi As Double
    Public Property W2GCdlsCPs As Double
    Public Property W2GCdlsACPt As Double
    Public Property W2GCdlsACPn As Double
    Public Property SW2m As Double
    Public Property SW2mMult As Double
    Public Property SW2l As Double
    Public Property SW2lMult As Double
    Public Property W2GConcaveOffsetLateral As Double
    Public Property W2GConcaveOffsetLateralMult As Double
    Public Property W2GConcaveOffsetMedial As Double
    Public Property W2GConcaveOffsetMedialMult As Double
    Public Property W2GConcaveOffsetLateralVertical As Double
    Public Property W2GConcaveOffsetLateralVerticalMult As Double
    Public Property W2GConcaveOffsetMedialVertical As Double
    Public Property W2GConcaveOffsetMedialVerticalMult As Double
    Public Property AW2GmBottom As Double
    Public Property AW2GmBottomMult As Double
    Public Property AW2GlBottom As Double
    Public Property Waist2GirthPlaneAngle As Double


    Public Property HeelGirthConcaveAngleLateral As Double
    Public Property HeelGirthConcaveAngleMedial As Double
    Public Property HGCmQz As Double
    Public Property HGCmQzMult As Double
    Public Property HGClQz As Double
    Public Property HGClQzMult As Double
    Public Property HGCdmsCPi As Double
    Public Property HGCdmsCPs As Double
    Public Property HGCdmsACPt As Double
    Public Property HGCdmsACPn As Double
    Public Property HGCdlsCPi As Double

    Public Property HGCdlsCPs As Double
    Public Property HGCdlsACPt As Double
    Public Property HGCdlsACPn As Double
    Public Property HGConcaveOffsetLateral As Double
    Public Property HGConcaveOffsetLateralMult As Double
    Public Property HGConcaveOffsetMedial As Double
    Public Property HGConcaveOffsetMedialMult As Double
    Public Property HGConcaveOffsetLateralVertical As Double
    Public Property HGConcaveOffsetLateralVerticalMult As Double
    Public Property HGConcaveOffsetMedialVertical As Double
    Public Property HGConcaveOffsetMedialVerticalMult As Double

    Public Property AHGmBottom As Double
    Public Property AHGlBottom As Double


    ''' <summary>
    ''' The FootCurve and InsertCurve members are NurbsCurve references separate from the curves
    ''' above that share their suffix, such as InsertCurveCIG and CIG. Storing one does not fill the
    ''' other. Assigning CIG itself to InsertCurveCIG gives both names one shared object, whereas a
    ''' DuplicateCurve result keeps them apart.
    ''' </summary>
    Public Property FootCurveCLTWs As Geometry.NurbsCurve
    Public Property FootCurveCLBWm As Geometry.NurbsCurve
    Public Property FootCurveCLBWl As Geometry.NurbsCurve
    Public Property FootCurveCLBWs As Geometry.NurbsCurve
    Public Property InsertCurveCLbxy As Geometry.NurbsCurve
    Public Property InsertCurveProfile As Geometry.NurbsCurve


    Public Property InsertCurveC1C As Geometry.NurbsCurve
    Public Property InsertCurveCLt As Geometry.NurbsCurve
    Public Property InsertCurveCIG As Geometry.NurbsCurve
    Public Property InsertCurveCWG As Geometry.NurbsCurve
    Public Property InsertCurveCW2G As Geometry.NurbsCurve
    Public Property InsertCurveCHG As Geometry.NurbsCurve


    Public Property InsertCurveCA1G As Geometry.NurbsCurve
    Public Property InsertCurveCA2G As Geometry.NurbsCurve
    Public Property InsertCurveCBG As Geometry.NurbsCurve
    Public Property InsertCurveCH As Geometry.NurbsCurve
    Public Property InsertCurveCA As Geometry.NurbsCurve
    Public Property InsertCurveTmCS As Geometry.NurbsCurve
    Public Property InsertCurveTlCS As Geometry.NurbsCurve
    Public Property InsertCurveMmCS As Geometry.NurbsCurve
    Public Property InsertCurveMlCS As Geometry.NurbsCurve
    Public Property InsertCurveTCSF As Geometry.NurbsCurve

    ''' <summary>
    ''' These Guid fields hold IDs only, and assigning one neither loads nor checks a curve. A curve
    ''' member and an ID of similar name can therefore disagree: the curve can be Nothing while the
    ''' ID is set, or the reverse. Code reading both must handle either mismatch.
    ''' </summary>
    Public Property FootCurveCLbxyID As Guid
    Public Property FootCurveProfileID As Guid

    Public Property FootCurveC1CID As Guid
    Public Property FootCurveCLtID As Guid
    Public Property FootCurveCIGID As Guid
    Public Property FootCurveCWGID As Guid
    Public Property FootCurveCW2GID As Guid
    Public Property FootCurveCHGID As Guid
    Public Property FootCurveCA1GID As Guid
    Public Property FootCurveCA2GID As Guid
    Public Property FootCurveCBGID As Guid
    Public Property FootCurveCHID As Guid
    Public Property FootCurveCAID As Guid
    Public Property FootCurveTmCSID As Guid
    Public Property FootCurveTlCSID As Guid
    Public Property FootCurveMmCSID As Guid
    Public Property FootCurveMlCSID As Guid
    Public Property FootCurveTCSFID As Guid
    Public Property FootCurveCLTWlID As Guid
    Public Property FootCurveCLTWmID As Guid
    Public Property FootCurveCLTWsID As Guid
    Public Property FootCurveCLBWmID As Guid
    Public Property FootCurveCLBWlID As Guid
    Public Property FootCurveCLBWsID As Guid

    Public Property InsertCurveCLbxyID As Guid
    Public Property InsertCurveProfileID As Guid
    Public Property InsertCurveC1CID As Guid
    Public Property InsertCurveCLtID As Guid
    Public Property InsertCurveCIGID As Guid
    Public Property InsertCurveCWGID As Guid
    Public Property InsertCurveCW2GID As Guid
    Public Property InsertCurveCHGID As Guid
    Public Property InsertCurveCA1GID As Guid
    Public Property InsertCurveCA2GID As Guid
    Public Property InsertCurveCBGID As Guid
    Public Property InsertCurveCHID As Guid
    Public Property InsertCurveCAID As Guid
    Public Property InsertCurveTmCSID As Guid
    Public Property InsertCurveTlCSID As Guid
    Public Property InsertCurveMmCSID As Guid
    Public Property InsertCurveMlCSID As Guid
    ''' <summary>
    ''' As part of a Serializable class, InsertCurveTCSFID and the other IDs are written with the
    ''' rest of the state. A restored ID names an object only if an object with that ID exists where
    ''' it is looked up after loading.
    ''' </summary>
    Public Property InsertCurveTCSFID As Guid


End Class
