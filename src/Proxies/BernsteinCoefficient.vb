Friend NotInheritable Class BernsteinCoefficient
    Friend Shared Function vne(x As Double) As Double
        Return Math.Exp(x)
    End Function
End Class
