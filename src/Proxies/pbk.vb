''' <summary>
''' Reads the given Bottom's SquareBottomLateralCornerFillet as a Double.
''' </summary>
Friend NotInheritable Class pbk
    Friend Shared Function ayyl(b As Bottom) As Double
        Return b.SquareBottomLateralCornerFillet
    End Function
End Class
