' Holds the serializable state of an orthotic insert model as private fields, with no logic of its
' own. The fields cover licence-gated feature flags, metatarsal pad and toe crest sizes, settings
' carried over from capture, depths and thicknesses, 3D-print support options, and per-station
' curve profile values. Dimension objects and Guid identifiers for on-screen dimensions follow.
' Station prefixes such as H, A1, A2, A3, Ml, Mm and T repeat across depth, cross-section and
' dimension fields, and only the shared name ties related fields together. Because of the
' Serializable attribute, every field is written by .NET binary serialization, so each field type
' must itself be serializable.
<Serializable>
Partial Public Class Insert

#Region "LicenceProperties"

    ''' <summary>
    ''' Until they are assigned, the Boolean fields in this region are False and the Double fields
    ''' are 0.0. A freshly constructed Insert therefore has every flag here cleared and every size
    ''' at zero.
    ''' </summary>
    Private _HasBeenSculpted As Boolean
    Private _IncludeInsert As Boolean
    Private _UseDiagonalBallLine As Boolean
    Private _SubDEdgeLength As Double
    Private _AdjustThreeQuarterShellEdgeToLastBottom As Boolean
    Private _PostShell As Boolean
    Private _ArchHeightAsRatioOfArchLength As Boolean
    Private _FivePointMedialArchCurves As Boolean

    'Metatarsal Padding
    Private _IsSeed As Boolean
    Private _PatchedFootbed As Boolean
    ''' <summary>
    ''' This field is an Integer, unlike the Boolean flags around it, so it holds a numeric selector
    ''' rather than an on/off state. Its default is 0.
    ''' </summary>
    Private _MetatarsalPadBarType As Integer
    ''' <summary>
    ''' From here on, each pad measurement has a companion Mult field of the same Double type. The
    ''' two are stored separately, so changing one never changes the other. Code that uses a
    ''' measurement must decide for itself whether to read the companion as well.
    ''' </summary>
    Private _MetatarsalPadLength As Double
    Private _MetatarsalPadLengthMult As Double
    Private _MetatarsalPadWidth As Double
    Private _MetatarsalPadWidthMult As Double
    Private _MetatarsalPadHeight As Double
    Private _MetatarsalPadHeightMult As Double
    Private _MetatarsalPadCenterDistanceBehindBallLine As Double
    Private _MetatarsalPadCenterDistanceBehindBallLineMult As Double
    Private _MetatarsalPadCenterDistanceFromMedialSide As Double
    Private _MetatarsalPadCenterDistanceFromMedialSideMult As Double
    ''' <summary>
    ''' Rotation has no Mult companion, so it is the only value in this set that has nothing paired
    ''' with it.
    ''' </summary>
    Private _MetatarsalPadRotation As Double
    ''' <summary>
    ''' A second, parallel set of pad fields starts here under the MetPad prefix. It is stored
    ''' entirely apart from the MetatarsalPad fields above, so writing a length or width to one set
    ''' leaves the other at its previous value.
    ''' </summary>
    Private _IncludeMetPad As Boolean
    Private _MetPadLength As Double
    Private _MetPadLengthMult As Double
    Private _MetPadWidth As Double
    Private _MetPadWidthMult As Double
    Private _MetPadHeight As Double
    Private _MetPadHeightMult As Double
    ''' <summary>
    ''' Despite its Metatarsal prefix, this offset and its Mult partner sit inside the MetPad group,
    ''' and they follow the same value-plus-Mult pattern as the fields around them.
    ''' </summary>
    Private _MetatarsalPosteriorOffset As Double
    Private _MetatarsalPosteriorOffsetMult As Double
    Private _MetPadLateralOffset As Double
    Private _MetPadLateralOffsetMult As Double
    ''' <summary>
    ''' Like rotation in the first pad set, this rotation has no Mult partner.
    ''' </summary>
    Private _MetPadRotation As Double

    'Toe Crest
    Private _IncludeToeCrest As Boolean
    ''' <summary>
    ''' Each toe crest size follows the same pairing as the pads: a Double value followed by its own
    ''' Mult Double, with the include flag kept as a separate Boolean.
    ''' </summary>
    Private _ToeCrestMedialOffset As Double
    Private _ToeCrestMedialOffsetMult As Double
    Private _ToeCrestAnteriorOffset As Double
    Private _ToeCrestAnteriorOffsetMult As Double
    Private _ToeCrestHeight As Double
    Private _ToeCrestHeightMult As Double
    Private _ToeCrestPrimaryDiameter As Double
    Private _ToeCrestPrimaryDiameterMult As Double

    Private _PatchingUSpans As Double

    Private _PrintPrepOrthoticTiltAngle As Double


#End Region 'Licencing



#Region "Variables"

    'Data to transfer from the Capture class
    Private _MakePositive As Boolean
    Private _FullLength As Boolean
    Private _IsShell As Boolean
    Private _IsSample As Boolean
    ''' <summary>
    ''' This is a String, so it is Nothing until assigned. Code comparing it must handle that case
    ''' as well as any text values.
    ''' </summary>
    Private _Orientation As String

    'Insert Depths
    Private _InsertDepth As Double
    ''' <summary>
    ''' Heel and toe depths are stored independently of the general insert depth. Setting
    ''' _InsertDepth does not update either end value.
    ''' </summary>
    Private _InsertDepthAtHeel As Double
    Private _InsertDepthAtToe As Double

    Private _ShellThickness As Double
    Private _WallOffset As Double 'Shell Thickness Plus Contact layer
    Private _TopCoverThickness As Double
    ''' <summary>
    ''' This flag sits beside the top cover thickness. The thickness value keeps its number whether
    ''' the flag is True or False.
    ''' </summary>
    Private _CutTopCoverFromBody As Boolean
    Private _PerimeterThickness As Double
    Private _FrontEdgeThickness As Double
    Private _FrontEdgeBevelDistance As Double

    ''' <summary>
    ''' Mirrored and Positioned are plain state flags. Nothing in these declarations resets them, so
    ''' they keep their values through serialization.
    ''' </summary>
    Private _Mirrored As Boolean
    Private _Positioned As Boolean

    ''' <summary>
    ''' The surface height is kept as text rather than a number. Any arithmetic on it needs a
    ''' conversion first, and Nothing is the starting value.
    ''' </summary>
    Private _InsertSurfaceHeight As String

    Private _SupportThickness As Double
    Private _PrintAngle As Double
    Private _SupportBaseHeight As Double

    ''' <summary>
    ''' This field is declared As Object, unlike the other thickness fields, which are Double. It
    ''' starts as Nothing rather than 0.0, and code reading it must convert the boxed value before
    ''' using it as a number.
    ''' </summary>
    Private _CasingThickness As Object
    Private _CasingClearance As Double
    Private _FlattenToe As Boolean
    ''' <summary>
    ''' Flattening choice and skirt extent are Strings alongside Boolean toggles. Their allowed
    ''' values are whatever text the assigning code uses.
    ''' </summary>
    Private _HeelToeFlattening As String
    Private _PositionFor3DPrinting As Boolean
    Private _SkirtSupport As Boolean
    Private _SkirtExtent As String
    Private _SupportGap As Double
    ''' <summary>
    ''' Sphere radius and spacing are independent Doubles. A spacing smaller than twice the radius
    ''' is not prevented here.
    ''' </summary>
    Private _SphereRadius As Double
    Private _SphereSpacing As Double
    Private _FullSkirt As Boolean
    Private _ShellSupport As Boolean
    Private _ShieldSupport As Boolean
    Private _ToeSupport As Boolean

    'Curve Profile Properties
    Private _ArchLength As Double
    Private _InstepLength As Double
    Private _ForeFootTwistAngle As Double
    Private _ForeFootTwistLengthAsPercentLastLength As Double
    Private _RearFootTwistAngle As Double
    Private _RearFootTwistLengthAsPercentLastLength As Double
    Private _ThreeQuarterOrthoticRotationFromBallLine As Double
    Private _ThreeQuarterOrthoticPercentDistanceBehindBallLine As Double
    ''' <summary>
    ''' The depths run through the stations H posterior, H contact, H, A1, A2, A3, Ml, Mm, T and T
    ''' anterior. Each is a separate Double with no ordering enforced between them.
    ''' </summary>
    Private _HPosteriorDepth As Double
    Private _HContactDepth As Double
    Private _HDepth As Double
    Private _A1Depth As Double
    Private _A2Depth As Double
    Private _A3Depth As Double
    Private _MlDepth As Double
    Private _MmDepth As Double
    Private _TDepth As Double
    Private _TAnteriorDepth As Double
    ''' <summary>
    ''' The T profile control points are named posterior and anterior, while the H profile uses
    ''' inner and outer. Code shared between the two stations cannot use one naming scheme for both.
    ''' </summary>
    Private _TProfileCSCPPosterior As Double
    Private _TProfileCSCPAnterior As Double
    Private _TProfileCSAngle As Double
    Private _HProfileCSCPInner As Double
    Private _HProfileCSCPOuter As Double
    Private _HProfileCSAngle As Double
    Private _HProfileCSHeight As Double
    Private _HProfileCSLength As Double
    ''' <summary>
    ''' Contact and H cross sections come in m and l pairs. Each side has its own inner and outer
    ''' control points, angle and height, so the two sides can differ.
    ''' </summary>
    Private _HContactCSmCPInner As Double
    Private _HContactCSmCPOuter As Double
    Private _HContactCSlCPInner As Double
    Private _HContactCSlCPOuter As Double
    Private _HContactCSmAngle As Double
    Private _HContactCSlAngle As Double
    Private _HContactCSmHeight As Double
    Private _HContactCSlHeight As Double
    Private _HCSmCPInner As Double
    Private _HCSmCPOuter As Double
    Private _HCSlCPInner As Double
    Private _HCSlCPOuter As Double
    Private _HCSmAngle As Double
    Private _HCSlAngle As Double
    Private _HCSmHeight As Double
    Private _HCSlHeight As Double
    Private _A1CSmCPInner As Double
    Private _A1CSmCPOuter As Double
    ''' <summary>
    ''' Among the value fields, only the medial A1 cross section carries a Normal control value in
    ''' addition to inner and outer.
    ''' </summary>
    Private _A1CSmCPNormal As Double

    'Horizontal Multipliers

    'Curve Profile Properties Sandal

    'Medial Grooves


    'Lateral Grooves


    'Curves

    'Cross Sections

    'CurveStrings

    'CurveGUID

    'Breps


    'Planes

    'Dimensions
    ''' <summary>
    ''' The centre-offset dimensions exist only for the stations that have a CenterOffset value
    ''' above.
    ''' </summary>
    Private _DA1CSCenterOffset As Rhino.Geometry.LinearDimension
    Private _DA2CSCenterOffset As Rhino.Geometry.LinearDimension
    Private _DA3CSCenterOffset As Rhino.Geometry.LinearDimension
    Private _DMlCSCenterOffset As Rhino.Geometry.LinearDimension
    Private _DMmCSCenterOffset As Rhino.Geometry.LinearDimension
    Private _DTCSCenterOffset As Rhino.Geometry.LinearDimension

    'Sandal Based Dimensions
    Private _DGrooveDepth As Rhino.Geometry.LinearDimension
    Private _DMedialGroove1Start As Rhino.Geometry.LinearDimension
    Private _DMedialGroove1Length As Rhino.Geometry.RadialDimension
    Private _DMedialGroove12Gap As Rhino.Geometry.RadialDimension
    Private _DMedialGroove2Length As Rhino.Geometry.RadialDimension
    Private _DMedialGroove23Gap As Rhino.Geometry.RadialDimension
    Private _DMedialGroove3Length As Rhino.Geometry.RadialDimension
    Private _DMedialGroove34Gap As Rhino.Geometry.RadialDimension
    Private _DMedialGroove4Length As Rhino.Geometry.RadialDimension

    ''' <summary>
    ''' The lateral groove fields mirror the medial ones: one start, four lengths and three gaps
    ''' between consecutive grooves. Sandal thickness dimensions follow them.
    ''' </summary>
    Private _DLateralGroove1Start As Rhino.Geometry.LinearDimension
    Private _DLateralGroove1Length As Rhino.Geometry.RadialDimension
    Private _DLateralGroove12Gap As Rhino.Geometry.RadialDimension
    Private _DLateralGroove2Length As Rhino.Geometry.RadialDimension
    Private _DLateralGroove23Gap As Rhino.Geometry.RadialDimension
    Private _DLateralGroove3Length As Rhino.Geometry.RadialDimension
    Private _DLateralGroove34Gap As Rhino.Geometry.RadialDimension
    Private _DLateralGroove4Length As Rhino.Geometry.RadialDimension
    Private _DSandalThickness As Rhino.Geometry.LinearDimension
    Private _DSandalToeThickness As Rhino.Geometry.LinearDimension

    ''' <summary>
    ''' These Guid fields are identifiers stored apart from the dimension objects above. Being value
    ''' types, they serialize without depending on any geometry type.
    ''' </summary>
    Private _DArchLengthID As Guid
    Private _DInstepLengthID As Guid
    Private _DForeFootTwistAngleID As Guid
    Private _DForeFootTwistLengthAsPercentLastLengthID As Guid
    Private _DRearFootTwistAngleID As Guid
    Private _DRearFootTwistLengthAsPercentLastLengthID As Guid
    Private _DThreeQuarterOrthoticRotationFromBallLineID As Guid
    Private _DThreeQuarterOrthoticPercentDistanceBehindBallLineID As Guid
    Private _DHPosteriorDepthID As Guid
    Private _DHContactDepthID As Guid
    Private _DHDepthID As Guid
    Private _DA1DepthID As Guid
    Private _DA2DepthID As Guid
    Private _DA3DepthID As Guid
    Private _DMlDepthID As Guid
    Private _DMmDepthID As Guid
    Private _DTDepthID As Guid
    Private _DTAnteriorDepthID As Guid
    Private _DHProfileCSAngleID As Guid
    Private _DHProfileCSHeightID As Guid
    Private _DHProfileCSLengthID As Guid
    Private _DHProfileCSCPInnerID As Guid
    Private _DHProfileCSCPOuterID As Guid
    Private _DHProfileCS1ID As Guid
    Private _DHProfileCS2ID As Guid
    Private _DHProfileCS3ID As Guid
    Private _DTProfileCSAngleID As Guid
    Private _DTProfileCSHeightID As Guid
    Private _DTProfileCSLengthID As Guid
    Private _DTProfileCSCPAnteriorID As Guid
    Private _DTProfileCSCPPosteriorID As Guid
    Private _DTProfileCS1ID As Guid
    Private _DTProfileCS2ID As Guid
    Private _DTProfileCS3ID As Guid
    Private _DHContactCSmAngleID As Guid
    Private _DHContactCSmHeightID As Guid
    Private _DHContactCSmLengthID As Guid
    Private _DHContactCSmCPInnerID As Guid
    Private _DHContactCSmCPOuterID As Guid
    ''' <summary>
    ''' The numbered IDs 1 to 3 repeat for the H, contact and T cross sections. The A1 medial, A2,
    ''' A3, Ml and Mm stations use four.
    ''' </summary>
    Private _DHContactCSm1ID As Guid
    Private _DHContactCSm2ID As Guid
    Private _DHContactCSm3ID As Guid
    Private _DHContactCSlAngleID As Guid
    Private _DHContactCSlHeightID As Guid
    Private _DHContactCSlLengthID As Guid
    Private _DHContactCSlCPInnerID As Guid
    Private _DHContactCSlCPOuterID As Guid
    Private _DHContactCSl1ID As Guid
    Private _DHContactCSl2ID As Guid
    Private _DHContactCSl3ID As Guid
    Private _DHCSmAngleID As Guid
    Private _DHCSmHeightID As Guid
    Private _DHCSmLengthID As Guid
    Private _DHCSmCPInnerID As Guid
    Private _DHCSmCPOuterID As Guid
    Private _DHCSm1ID As Guid
    Private _DHCSm2ID As Guid
    Private _DHCSm3ID As Guid
    Private _DHCSlAngleID As Guid
    Private _DHCSlHeightID As Guid
    Private _DHCSlLengthID As Guid
    Private _DHCSlCPInnerID As Guid
    Private _DHCSlCPOuterID As Guid
    Private _DHCSl1ID As Guid
    Private _DHCSl2ID As Guid
    Private _DHCSl3ID As Guid
    Private _DA1CSmAngleID As Guid
    Private _DA1CSmHeightID As Guid
    Private _DA1CSmLengthID As Guid
    Private _DA1CSmCPInnerID As Guid
    Private _DA1CSmCPOuterID As Guid
    ''' <summary>
    ''' The A1 medial section adds Normal and Tangent control IDs and a fourth numbered ID, but the
    ''' A1 lateral section that follows has neither.
    ''' </summary>
    Private _DA1CSmCPNormalID As Guid
    Private _DA1CSmCPTangentID As Guid
    Private _DA1CSm1ID As Guid
    Private _DA1CSm2ID As Guid
    Private _DA1CSm3ID As Guid
    Private _DA1CSm4ID As Guid
    Private _DA1CSlAngleID As Guid
    Private _DA1CSlHeightID As Guid
    Private _DA1CSlLengthID As Guid
    Private _DA1CSlCPInnerID As Guid
    Private _DA1CSlCPOuterID As Guid
    Private _DA1CSl1ID As Guid
    Private _DA1CSl2ID As Guid
    Private _DA1CSl3ID As Guid
    Private _DA2CSmAngleID As Guid
    Private _DA2CSmHeightID As Guid
    Private _DA2CSmLengthID As Guid
    Private _DA2CSmCPInnerID As Guid
    Private _DA2CSmCPOuterID As Guid
    ''' <summary>
    ''' The A2 medial section also has a Middle control point ID, as A3 medial does further down.
    ''' The lateral sides of these stations have no Middle ID.
    ''' </summary>
    Private _DA2CSmCPMiddleID As Guid
    Private _DA2CSmCPNormalID As Guid
    Private _DA2CSmCPTangentID As Guid
    Private _DA2CSm1ID As Guid
    Private _DA2CSm2ID As Guid
    Private _DA2CSm3ID As Guid
    Private _DA2CSm4ID As Guid
    Private _DA2CSlAngleID As Guid
    Private _DA2CSlHeightID As Guid
    Private _DA2CSlLengthID As Guid
    Private _DA2CSlCPInnerID As Guid
    Private _DA2CSlCPOuterID As Guid
    Private _DA2CSlCPNormalID As Guid
    Private _DA2CSlCPTangentID As Guid
    Private _DA2CSl1ID As Guid
    Private _DA2CSl2ID As Guid
    Private _DA2CSl3ID As Guid
    Private _DA2CSl4ID As Guid
    Private _DA3CSmAngleID As Guid
    Private _DA3CSmHeightID As Guid
    Private _DA3CSmLengthID As Guid
    Private _DA3CSmCPInnerID As Guid
    Private _DA3CSmCPOuterID As Guid
    Private _DA3CSmCPMiddleID As Guid
    Private _DA3CSmCPNormalID As Guid
    Private _DA3CSmCPTangentID As Guid
    Private _DA3CSm1ID As Guid
    Private _DA3CSm2ID As Guid
    Private _DA3CSm3ID As Guid
    Private _DA3CSm4ID As Guid
    Private _DA3CSlAngleID As Guid
    Private _DA3CSlHeightID As Guid
    Private _DA3CSlLengthID As Guid
    Private _DA3CSlCPInnerID As Guid
    Private _DA3CSlCPOuterID As Guid
    Private _DA3CSlCPNormalID As Guid
    Private _DA3CSlCPTangentID As Guid
    Private _DA3CSl1ID As Guid
    Private _DA3CSl2ID As Guid
    Private _DA3CSl3ID As Guid
    Private _DA3CSl4ID As Guid
    ''' <summary>
    ''' Both sides of Ml and Mm carry the full Normal, Tangent and four-ID layout.
    ''' </summary>
    Private _DMlCSmAngleID As Guid
    Private _DMlCSmHeightID As Guid
    Private _DMlCSmLengthID As Guid
    Private _DMlCSmCPInnerID As Guid
    Private _DMlCSmCPOuterID As Guid
    Private _DMlCSmCPNormalID As Guid
    Private _DMlCSmCPTangentID As Guid
    Private _DMlCSm1ID As Guid
    Private _DMlCSm2ID As Guid
    Private _DMlCSm3ID As Guid
    Private _DMlCSm4ID As Guid
    Private _DMlCSlAngleID As Guid
    Private _DMlCSlHeightID As Guid
    Private _DMlCSlLengthID As Guid
    Private _DMlCSlCPInnerID As Guid
    Private _DMlCSlCPOuterID As Guid
    Private _DMlCSlCPNormalID As Guid
    Private _DMlCSlCPTangentID As Guid
    Private _DMlCSl1ID As Guid
    Private _DMlCSl2ID As Guid
    Private _DMlCSl3ID As Guid
    Private _DMlCSl4ID As Guid
    Private _DMmCSmAngleID As Guid
    Private _DMmCSmHeightID As Guid
    Private _DMmCSmLengthID As Guid
    Private _DMmCSmCPInnerID As Guid
    Private _DMmCSmCPOuterID As Guid
    Private _DMmCSmCPNormalID As Guid
    Private _DMmCSmCPTangentID As Guid
    Private _DMmCSm1ID As Guid
    Private _DMmCSm2ID As Guid
    Private _DMmCSm3ID As Guid
    Private _DMmCSm4ID As Guid
    Private _DMmCSlAngleID As Guid
    Private _DMmCSlHeightID As Guid
    Private _DMmCSlLengthID As Guid
    Private _DMmCSlCPInnerID As Guid
    Private _DMmCSlCPOuterID As Guid
    Private _DMmCSlCPNormalID As Guid
    Private _DMmCSlCPTangentID As Guid
    Private _DMmCSl1ID As Guid
    Private _DMmCSl2ID As Guid
    Private _DMmCSl3ID As Guid
    Private _DMmCSl4ID As Guid
    ''' <summary>
    ''' The T station goes back to the shorter layout of inner and outer control IDs with three
    ''' numbered IDs.
    ''' </summary>
    Private _DTCSmAngleID As Guid
    Private _DTCSmHeightID As Guid
    Private _DTCSmLengthID As Guid
    Private _DTCSmCPInnerID As Guid
    Private _DTCSmCPOuterID As Guid
    Private _DTCSm1ID As Guid
    Private _DTCSm2ID As Guid
    Private _DTCSm3ID As Guid
    Private _DTCSlAngleID As Guid
    Private _DTCSlHeightID As Guid
    Private _DTCSlLengthID As Guid
    Private _DTCSlCPInnerID As Guid
    Private _DTCSlCPOuterID As Guid
    Private _DTCSl1ID As Guid
    Private _DTCSl2ID As Guid
    Private _DTCSl3ID As Guid
    ''' <summary>
    ''' There is one centre-offset ID for each centre-offset LinearDimension field, matched by
    ''' station name.
    ''' </summary>
    Private _DA1CSCenterOffsetID As Guid
    Private _DA2CSCenterOffsetID As Guid
    Private _DA3CSCenterOffsetID As Guid
    Private _DMlCSCenterOffsetID As Guid
    Private _DMmCSCenterOffsetID As Guid
    Private _DTCSCenterOffsetID As Guid

    ''' <summary>
    ''' The groove IDs match _DGrooveDepth, _DMedialGroove1Start, _DMedialGroove1Length and
    ''' _DMedialGroove12Gap by name.
    ''' </summary>
    Private _DGrooveDepthID As Guid
    Private _DMedialGroove1StartID As Guid
    Private _DMedialGroove1LengthID As Guid
    Private _DMedialGroove12GapID As Guid


#End Region 'Variables

End Class
