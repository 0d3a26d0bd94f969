''' <summary>
''' Reads the given Bottom's SquareBottomLateralCornerY as a Double.
''' </summary>
Friend NotInheritable Class pbj
    Friend Shared Function ayyj(b As Bottom) As Double
        Return b.SquareBottomLateralCornerY
    End Function
End Class
