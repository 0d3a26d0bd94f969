''' <summary>
''' Converts a PolylineCurve to a NURBS curve through RhinoCommon's ToNurbsCurve.
''' </summary>
Friend NotInheritable Class ose
    Friend Shared Function aygb(curve As Rhino.Geometry.PolylineCurve) As Rhino.Geometry.NurbsCurve
        Return curve.ToNurbsCurve()
    End Function
End Class
