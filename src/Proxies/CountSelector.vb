''' <summary>
''' Returns the smaller of two integers; Min(3, 5) gives 3.
''' </summary>
Friend NotInheritable Class CountSelector
    Friend Shared Function Min(a As Integer, b As Integer) As Integer
        Return Math.Min(a, b)
    End Function
End Class
