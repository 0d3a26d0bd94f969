' Adds auto-implemented properties to the partial Last class: one point and many Double ratios,
' offsets and multipliers. These properties only store values, with no validation or computation.
Imports Rhino.Geometry
Partial Public Class Last

    ''' <summary>
    ''' Point3d is a structure, so the getter returns a copy; to change the stored point, assign a
    ''' whole new Point3d.
    ''' </summary>
    Public Property FirstContourWGCm As Point3d


    Public Property AllowanceLength As Double

    Public Property LengthMult As Double




    Public Property OuterHeightCorrection As Double
    Public Property OuterToeCorrection As Double

    ''' <summary>
    ''' Each Double property starts at 0 until it is assigned.
    ''' </summary>
    Public Property ContourAxisXZPlanePosterior As Double
    Public Property ContourAxisXZPlaneAnterior As Double
    Public Property ContourAxisMedialPlanePosterior As Double
    Public Property ContourAxisMedialPlaneAnterior As Double
    Public Property ContourAxisLateralPlanePosterior As Double
    Public Property ContourAxisLateralPlaneAnterior As Double

    Public Property MedialHeightHeelToForefootRatio As Double
    ''' <summary>
    ''' Each multiplier is independent; setting it leaves the neighbouring ratio unchanged.
    ''' </summary>
    Public Property HmHfMult As Double
    Public Property LateralHeightHeelToForefootRatio As Double
    Public Property MedialLengthToCenterRatio As Double
    Public Property MedialLengthToCenterRatioMult As Double
    Public Property MedialMetatarsalToCenterRatio As Double
    Public Property LateralToeToCenterRatio As Double
    Public Property MedialToeToCenterRatio As Double
    Public Property MedialToeToCenterRatioMult As Double
    Public Property LateralInstepToCenterRatio As Double
    Public Property MedialInstepToCenterRatio As Double

End Class
