''' <summary>
''' Builds a NURBS curve from the circle, as CircleConverter's two functions do.
''' </summary>
Friend NotInheritable Class CircleCurveConverter
    Friend Shared Function ToNurbs(circle As Rhino.Geometry.Circle) As Rhino.Geometry.NurbsCurve
        Return circle.ToNurbsCurve()
    End Function
End Class
