''' <summary>
''' Reads the given Bottom's HeelBottomWidth as a Double.
''' </summary>
Friend NotInheritable Class pak
    Friend Shared Function aywl(b As Bottom) As Double
        Return b.HeelBottomWidth
    End Function
End Class
