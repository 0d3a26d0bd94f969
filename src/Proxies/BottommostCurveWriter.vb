Friend NotInheritable Class BottommostCurveWriter
    ''' <summary>
    ''' Stores a NurbsCurve in SupportBottomEdgeXY; BottommostCurveReader returns it.
    ''' </summary>
    Friend Shared Sub [Set](b As Bottom, value As Rhino.Geometry.NurbsCurve)
        b.SupportBottomEdgeXY = value
    End Sub
End Class
