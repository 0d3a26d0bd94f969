''' <summary>
''' Returns the length of a curve from Curve.GetLength. The length is measured along the curve, not
''' as the straight distance between its ends. The four methods make the same call.
''' </summary>
Friend NotInheritable Class CurveLengthCalculator
    Friend Shared Function Calculate(curve As Rhino.Geometry.Curve) As Double
        Return curve.GetLength()
    End Function
    Friend Shared Function Compute(curve As Rhino.Geometry.Curve) As Double
        Return curve.GetLength()
    End Function
    Friend Shared Function GetLength(curve As Rhino.Geometry.Curve) As Double
        Return curve.GetLength()
    End Function
    Friend Shared Function Invoke(curve As Rhino.Geometry.Curve) As Double
        Return curve.GetLength()
    End Function
End Class
