Imports Rhino.Geometry
Partial Public Class Last

    ''' <summary>
    ''' Point3d is a structure, so a point that was never assigned reads as the origin (0,0,0)
    ''' rather than Point3d.Unset. By value alone it cannot be told apart from a point that really
    ''' lies at the origin. Reading the property returns a copy, so in-place methods such as
    ''' Transform must be followed by assigning the result back.
    ''' </summary>
    Public Property FirstContourWGCm As Point3d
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


    Public Property TmLocalPlaneCDpIntersection As Point3d
    Public Property TlLocalPlaneCDpIntersection As Point3d

    Public Property TestVariable As Double
    Public Property Roll4PointInterpolationPoster As Double
    Public Property Roll4PointInterpolationAnterior As Double
    Public Property ArchPlanePositionPercentage As Double
    Public Property ToePlanePositionPercentage As Double
    ''' <summary>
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

    Public Property C1CPointedToeArcPlane As Plane
    Public Property CLTWSquareToeArcMedialPlane As Plane
    Public Property C1CSquareToeArcLateralPlane As Plane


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
    ''' Both flags start as False and change only when assigned; no property here sets them as a
    ''' side effect.
    ''' </summary>
    Public Property Mirrored As Boolean
    Public Property Positioned As Boolean
    Public Property InsertDepth As Double
    Public Property InsertDepthAtHeel As Double
    Public Property InsertDepthAtToe As Double
    Public Property LastBottomDrop As Double
    Public Property LastBackCurvatureX As Double


    Public Property IntendedSockThickness As Double

    ''' <summary>
    ''' Every Double in this class starts at 0 and accepts any assigned value, including negative
    ''' numbers, NaN and infinity. The class itself never validates or clamps them.
    ''' </summary>
    Public Property AllowanceLength As Double
    Public Property AllowanceLengthSock As Double
    Public Property AllowanceLengthAnteriorSpace As Double
    Public Property AllowanceHeelWidth As Double
    Public Property AllowanceHeelWidthSock As Double
    Public Property AllowanceHeelWidthSpace As Double
    Public Property AllowanceBallWidthPerp As Double
    Public Property AllowanceBallWidthSock As Double
    Public Property AllowanceBallWidthSpace As Double
    Public Property AllowanceBallLineAngle As Double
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
    ''' SockType, LastStyle and SizingSystem also start as Nothing. They accept any text, with no
    ''' check against a fixed list.
    ''' </summary>
    Public Property SockType As String
    Public Property LastStyle As String
    Public Property TotalMaterialThicknessUnderBall As Double
    Public Property TotalMaterialThicknessUnderToe As Double
    Public Property TotalMaterialThicknessOnLastSides As Double
    Public Property TotalMaterialThicknessOnHeelSides As Double

    Public Property HeelGapTotal As Double
    Public Property FunctionalLength As Double
    Public Property SizingSystem As String
    ''' <summary>
    ''' SizeIndex and WidthIndex default to 0 and accept any Integer, negative values included.
    ''' </summary>
    Public Property SizeIndex As Integer
    Public Property WidthIndex As Integer
    Public Property Length As Double
    ''' <summary>
    ''' Like every Mult property here, this starts at 0, not 1. Any product taken with it before it
    ''' is set comes out as 0.
    ''' </summary>
    Public Property LengthMult As Double
    Public Property OverallLastLength As Double

    Public Property CAStLength As Double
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
    Public Property AnkleGirthAlt As Double
    Public Property LongHeelGirth As Double
    Public Property LongHeelGirthAlt As Double
    Public Property LongHeelGirthOfLastTrimmedByOrthotic As Double
    Public Property ShortHeelGirth As Double
    Public Property ShortHeelGirthAlt As Double
    Public Property BallGirth As Double
    Public Property BallGirthAlt As Double
    Public Property BallGirthMult As Double
    Public Property InstepGirth As Double
    Public Property InstepGirthAlt As Double
    Public Property InstepGirthMult As Double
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
    Public Property BallWidth As Double
    Public Property BallWidthMult As Double
    Public Property OverallBallWidth As Double
    Public Property OverallBallWidthPerp As Double
    Public Property MedialBallWidthPerp As Double
    Public Property LateralBallWidthPerp As Double
    ''' <summary>
    ''' The index properties are plain Integers with no range check and a default of 0. Nothing here
    ''' ties them to the point count of any curve, so a caller must bound them before indexing.
    ''' </summary>
    Public Property MedialSurfacingCurvePointIndexToMove As Integer
    Public Property MedialSurfacingCurveMaxPercentOfBallGirthToMove As Double
    Public Property MedialInstepSurfacingCurvePointIndexToMove As Integer
    Public Property MedialInstepSurfacingCurveMaxPercentOfInstepGirthToMove As Double
    Public Property LateralSurfacingCurvePointIndexToMove As Integer
    Public Property LateralSurfacingCurveMaxPercentOfBallGirthToMove As Double
    Public Property LateralInstepSurfacingCurvePointIndexToMove As Integer
    Public Property LateralInstepSurfacingCurveMaxPercentOfInstepGirthToMove As Double
    Public Property HeelHeight As Double
    Public Property HeelHeightMult As Double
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
    Public Property WedgeAngle As Double
    Public Property WedgeAngleMult As Double
    Public Property HeelSeatLength As Double
    Public Property HeelSeatLengthMult As Double
    Public Property HeelSeatDrop As Double
    Public Property HeelSeatDropMult As Double
    Public Property ToeSpring As Double
    Public Property ToeSpringMult As Double
    Public Property OuterHeightCorrection As Double
    Public Property OuterToeCorrection As Double
    Public Property ArchLength As Double
    Public Property ArchLengthMult As Double
    Public Property OverallArchLength As Double
    Public Property InstepLength As Double
    Public Property InstepLengthMult As Double
    Public Property MedialArchLength As Double

    Public Property ContourAxisXZPlanePosterior As Double
    Public Property ContourAxisXZPlaneAnterior As Double
    Public Property ContourAxisMedialPlanePosterior As Double
    Public Property ContourAxisMedialPlaneAnterior As Double
    Public Property ContourAxisLateralPlanePosterior As Double
    Public Property ContourAxisLateralPlaneAnterior As Double

    Public Property MedialHeightHeelToForefootRatio As Double
    ''' <summary>
    ''' The short Mult names are kept as declared; like the longer ones, they default to 0.
    ''' </summary>
    Public Property HmHfMult As Double
    Public Property LateralHeightHeelToForefootRatio As Double
    Public Property HlHfMult As Double
    Public Property MedialLengthToCenterRatio As Double
    Public Property MedialLengthToCenterRatioMult As Double
    Public Property MedialMetatarsalToCenterRatio As Double
    Public Property MmMmcMult As Double
    Public Property LateralToeToCenterRatio As Double
    Public Property TlTlcMult As Double
    Public Property MedialToeToCenterRatio As Double
    Public Property MedialToeToCenterRatioMult As Double
    Public Property LateralInstepToCenterRatio As Double
    Public Property IlIcMult As Double
    Public Property MedialInstepToCenterRatio As Double
    Public Property ImIcMult As Double

End Class
