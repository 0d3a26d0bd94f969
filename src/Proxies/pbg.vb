''' <summary>
''' Reads the given Bottom's SquareBottomMedialCornerY as a Double.
''' </summary>
Friend NotInheritable Class pbg
    Friend Shared Function ayyd(b As Bottom) As Double
        Return b.SquareBottomMedialCornerY
    End Function
End Class
