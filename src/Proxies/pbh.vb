''' <summary>
''' Reads the given Bottom's SquareBottomMedialCornerFillet as a Double.
''' </summary>
Friend NotInheritable Class pbh
    Friend Shared Function ayyf(b As Bottom) As Double
        Return b.SquareBottomMedialCornerFillet
    End Function
End Class
