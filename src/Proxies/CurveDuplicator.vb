''' <summary>
''' Returns a copy of a curve made by DuplicateCurve, leaving the original unchanged.
''' </summary>
Friend NotInheritable Class CurveDuplicator
    Friend Shared Function Duplicate(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Curve
        Return curve.DuplicateCurve()
    End Function
End Class
