''' <summary>
''' Both shared functions return Math.Abs of the given Double, so -2.5 becomes 2.5.
''' </summary>
Friend NotInheritable Class AbsoluteDistanceProvider
    Friend Shared Function Abs(value As Double) As Double
        Return Math.Abs(value)
    End Function
    Friend Shared Function [Get](value As Double) As Double
        Return Math.Abs(value)
    End Function
End Class
