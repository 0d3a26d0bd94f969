''' <summary>
''' Compute and Calculate both return Math.Atan of the value in radians; an input of 1 gives about
''' 0.7854.
''' </summary>
Friend NotInheritable Class ArcTangentCalculator
    Friend Shared Function Compute(value As Double) As Double
        Return Math.Atan(value)
    End Function
    Friend Shared Function Calculate(value As Double) As Double
        Return Math.Atan(value)
    End Function
End Class
