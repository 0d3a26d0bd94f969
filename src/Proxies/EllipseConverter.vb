''' <summary>
''' Converts an ellipse into a NURBS curve through RhinoCommon's Ellipse.ToNurbsCurve.
''' </summary>
Friend NotInheritable Class EllipseConverter
    Friend Shared Function ToNurbsCurve(ellipse As Rhino.Geometry.Ellipse) As Rhino.Geometry.NurbsCurve
        Return ellipse.ToNurbsCurve()
    End Function
End Class
