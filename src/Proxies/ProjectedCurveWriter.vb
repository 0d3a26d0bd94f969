''' <summary>
''' Assigns a NURBS curve to SandalTopProfile on the given Insert.
''' </summary>
Friend NotInheritable Class ProjectedCurveWriter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.SandalTopProfile = value
    End Sub
End Class
