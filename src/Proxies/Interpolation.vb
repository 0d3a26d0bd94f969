Friend NotInheritable Class Interpolation
    ''' <summary>
    ''' Returns the larger of two doubles via Math.Max; a NaN in either gives NaN.
    ''' </summary>
    Friend Shared Function Max(a As Double, b As Double) As Double
        Return Math.Max(a, b)
    End Function
End Class
