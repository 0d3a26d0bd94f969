''' <summary>
''' Returns the Last's HeelSeatLength unchanged; no volume is computed.
''' </summary>
Friend NotInheritable Class VolumeCalculator
    Friend Shared Function Calculate(o As Last) As Double
        Return o.HeelSeatLength
    End Function
End Class
