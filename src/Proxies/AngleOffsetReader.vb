''' <summary>
''' Returns the Last's PercentAlongDorsalProfileOfAlphaCutPosition as a Double, unchanged.
''' </summary>
Friend NotInheritable Class AngleOffsetReader
    Friend Shared Function Read(o As Last) As Double
        Return o.PercentAlongDorsalProfileOfAlphaCutPosition
    End Function
End Class
