Friend NotInheritable Class OffsetDistanceReader
    Friend Shared Function GetDistance(o As Bottom) As Double
        Return o.SupportPlateBoundaryOffset
    End Function
End Class
