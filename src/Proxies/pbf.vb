''' <summary>
''' Reads the given Bottom's SquareBottomMedialCornerX as a Double.
''' </summary>
Friend NotInheritable Class pbf
    Friend Shared Function ayyb(b As Bottom) As Double
        Return b.SquareBottomMedialCornerX
    End Function
End Class
