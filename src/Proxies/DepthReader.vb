''' <summary>
''' Read returns the bottom's SoleWallHeightOffset value unchanged.
''' </summary>
Friend NotInheritable Class DepthReader
    Friend Shared Function Read(b As Bottom) As Double
        Return b.SoleWallHeightOffset
    End Function
End Class
