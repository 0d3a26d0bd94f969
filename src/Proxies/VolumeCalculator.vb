Friend NotInheritable Class VolumeCalculator
    Friend Shared Function Calculate(o As Last) As Double
        Return o.HeelSeatLength
    End Function
    Friend Shared Function Calculate(ByVal l As Last) As Double
        Return l.HeelSeatLength
    End Function
End Class
