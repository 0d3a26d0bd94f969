''' <summary>
''' vne returns the result of BrepOperations.ScaledDeviation for x, without changing it.
''' </summary>
Friend NotInheritable Class BernsteinCoefficient
    Friend Shared Function vne(x As Double) As Double
        Return BrepOperations.ScaledDeviation(x)
    End Function
End Class
