''' <summary>
''' Stores the given NURBS curve into the Insert's SandalBottomEdge property.
''' </summary>
Friend NotInheritable Class StrapCurveWriter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.SandalBottomEdge = value
    End Sub
End Class
