''' <summary>
''' Returns x raised to the power y through Math.Pow; for example, 2 and 3 give 8.
''' </summary>
Friend NotInheritable Class BernsteinBasis
    Friend Shared Function Evaluate(x As Double, y As Double) As Double
        Return Math.Pow(x, y)
    End Function
End Class
