''' <summary>
''' Converts a Rectangle3d into a NurbsCurve of its outline through the method wtc.
''' </summary>
Friend NotInheritable Class RectangleCurveConverter
    Friend Shared Function wtc(rectangle As Rhino.Geometry.Rectangle3d) As Rhino.Geometry.NurbsCurve
        Return rectangle.ToNurbsCurve()
    End Function
End Class
