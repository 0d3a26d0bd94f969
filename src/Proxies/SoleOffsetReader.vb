''' <summary>
''' Returns the SoleWallThicknessOffset of a Bottom as a Double, unchanged.
''' </summary>
Friend NotInheritable Class SoleOffsetReader
    Friend Shared Function GetLastOffsetSole(o As Bottom) As Double
        Return o.SoleWallThicknessOffset
    End Function
End Class
