''' <summary>
''' Reads PercentAlongDorsalProfileOfCutPosition from the given Last as a Double.
''' </summary>
Friend NotInheritable Class PositionRatioReader
    Friend Shared Function wrc(o As Last) As Double
        Return o.PercentAlongDorsalProfileOfCutPosition
    End Function
End Class
