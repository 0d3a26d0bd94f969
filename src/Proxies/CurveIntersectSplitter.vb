''' <summary>
''' Cuts a curve wherever it meets a Brep, within tolerance, and returns the pieces as an array.
''' </summary>
Friend NotInheritable Class CurveIntersectSplitter
    Friend Shared Function Split(curve As Rhino.Geometry.Curve, cutter As Rhino.Geometry.Brep, tolerance As Double) As Rhino.Geometry.Curve()
        Return curve.Split(cutter, tolerance)
    End Function
End Class
