''' <summary>
''' Reads SoleWallThicknessOffset from a Bottom without conversion.
''' </summary>
Friend NotInheritable Class OuterThicknessReader
    Friend Shared Function Read(b As Bottom) As Double
        Return b.SoleWallThicknessOffset
    End Function
End Class
