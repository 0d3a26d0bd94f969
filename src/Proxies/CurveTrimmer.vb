''' <summary>
''' Returns the part of the curve between parameters t0 and t1, or Nothing when trimming fails.
''' </summary>
Friend NotInheritable Class CurveTrimmer
    Friend Shared Function Trim(curve As Rhino.Geometry.Curve, t0 As Double, t1 As Double) As Rhino.Geometry.Curve
        Return curve.Trim(t0, t1)
    End Function
End Class
