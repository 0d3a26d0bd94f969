Friend NotInheritable Class AreaCalculator
    Friend Shared Function GetHeelCut(o As Last) As Double
        Return o.HeelSeatLength
    End Function
End Class
