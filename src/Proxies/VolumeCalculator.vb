Friend NotInheritable Class VolumeCalculator
    Friend Shared Function Calculate(ByVal l As Last) As Double
        Return l.HeelSeatLength
    End Function
End Class
