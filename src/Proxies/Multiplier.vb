''' <summary>
''' Returns the smaller of the two numbers, so Min(3, 7) gives 3.
''' </summary>
Friend NotInheritable Class Multiplier
    Friend Shared Function Min(a As Double, b As Double) As Double
        Return Math.Min(a, b)
    End Function
End Class
