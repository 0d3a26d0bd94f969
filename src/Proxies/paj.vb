''' <summary>
''' Reads the given Bottom's HeelBottomForwardOffset as a Double.
''' </summary>
Friend NotInheritable Class paj
    Friend Shared Function aywj(b As Bottom) As Double
        Return b.HeelBottomForwardOffset
    End Function
End Class
