''' <summary>
''' Reads the given Bottom's SquareBottomLateralCornerX as a Double.
''' </summary>
Friend NotInheritable Class pbi
    Friend Shared Function ayyh(b As Bottom) As Double
        Return b.SquareBottomLateralCornerX
    End Function
End Class
