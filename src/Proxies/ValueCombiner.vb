''' <summary>
''' Returns the larger input; for example, Combine(3, 5) gives 5.
''' </summary>
Friend NotInheritable Class ValueCombiner
    Friend Shared Function Combine(a As Double, b As Double) As Double
        Return Math.Max(a, b)
    End Function
End Class
