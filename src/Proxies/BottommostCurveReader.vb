Friend NotInheritable Class BottommostCurveReader
    ''' <summary>
    ''' Returns SupportBottomEdgeXY, the curve that BottommostCurveWriter stores.
    ''' </summary>
    Friend Shared Function [Get](b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.SupportBottomEdgeXY
    End Function
End Class
