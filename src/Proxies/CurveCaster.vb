''' <summary>
''' Converts any Curve to its NURBS form through ToNurbsCurve.
''' </summary>
Friend NotInheritable Class CurveCaster
    Friend Shared Function Cast(curve As Rhino.Geometry.Curve) As Rhino.Geometry.NurbsCurve
        Return curve.ToNurbsCurve()
    End Function
End Class
