''' <summary>
''' ToNurbs has the same effect as EllipseConverter.ToNurbsCurve: it converts an ellipse to a NURBS
''' curve.
''' </summary>
Friend NotInheritable Class EllipseCurveConverter
    Friend Shared Function ToNurbs(ellipse As Rhino.Geometry.Ellipse) As Rhino.Geometry.NurbsCurve
        Return ellipse.ToNurbsCurve()
    End Function
End Class
