''' <summary>
''' Both methods return the same SoleWallHeightOffset of a Bottom, so either name reads one value.
''' </summary>
Friend NotInheritable Class HeelOffsetReader
    Friend Shared Function GetOffsetHL(o As Bottom) As Double
        Return o.SoleWallHeightOffset
    End Function
    Friend Shared Function Read(o As Bottom) As Double
        Return o.SoleWallHeightOffset
    End Function
End Class
