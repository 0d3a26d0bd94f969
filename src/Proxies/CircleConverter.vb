''' <summary>
''' Both functions call circle.ToNurbsCurve, so each call builds a fresh NURBS curve from the
''' circle.
''' </summary>
Friend NotInheritable Class CircleConverter
    Friend Shared Function ToCurve(circle As Rhino.Geometry.Circle) As Rhino.Geometry.NurbsCurve
        Return circle.ToNurbsCurve()
    End Function
    Friend Shared Function ToNurbsCurve(circle As Rhino.Geometry.Circle) As Rhino.Geometry.NurbsCurve
        Return circle.ToNurbsCurve()
    End Function
End Class
