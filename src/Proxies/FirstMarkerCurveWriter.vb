''' <summary>
''' SetCurve stores a NURBS curve in an Insert's FirstMarkerCurve property.
''' </summary>
Friend NotInheritable Class FirstMarkerCurveWriter
    Friend Shared Sub SetCurve(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.FirstMarkerCurve = value
    End Sub
End Class
