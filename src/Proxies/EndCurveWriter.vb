''' <summary>
''' Stores a NURBS curve in an Insert's SandalBottomEdgeAnterior property.
''' </summary>
Friend NotInheritable Class EndCurveWriter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.SandalBottomEdgeAnterior = value
    End Sub
End Class
