Friend NotInheritable Class CurveDivider
    Friend Shared Function Max(a As Integer, b As Integer) As Integer
        Return Math.Max(a, b)
    End Function
End Class
