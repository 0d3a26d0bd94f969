''' <summary>
''' Converts a polyline into a degree-1 NURBS curve through the same vertices.
''' </summary>
Friend NotInheritable Class CurveNurbsConverter
    Friend Shared Function Convert(polyline As Rhino.Geometry.Polyline) As Rhino.Geometry.NurbsCurve
        Return polyline.ToNurbsCurve()
    End Function
End Class
