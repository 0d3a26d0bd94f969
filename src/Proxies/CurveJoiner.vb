''' <summary>
''' Builds NURBS curves in two ways. Create uses the given points as control points. Join merges two
''' curves and converts the result to NURBS.
''' </summary>
Friend NotInheritable Class CurveJoiner
    Friend Shared Function Create(periodic As Boolean, degree As Integer, points As IEnumerable(Of Rhino.Geometry.Point3d)) As Rhino.Geometry.NurbsCurve
        Return Rhino.Geometry.NurbsCurve.Create(periodic, degree, points)
    End Function
    ' As the bottom's body design (Bottom.DesignBodyForBottoms.vb) calls it:
    Friend Shared Function Join(curveA As Rhino.Geometry.Curve, curveB As Rhino.Geometry.Curve) As Rhino.Geometry.NurbsCurve
        ' JoinCurves returns an array, and only its first element is converted and returned.
        Return Rhino.Geometry.Curve.JoinCurves(New Rhino.Geometry.Curve() {curveA, curveB})(0).ToNurbsCurve()
    End Function
End Class
