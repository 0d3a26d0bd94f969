Friend NotInheritable Class AngleCalculator
    Friend Shared Function GetAngle(o As Last) As Double
        Return o.HeelWidth
    End Function
    Friend Shared Function Calculate(o As Last) As Double
        Return o.HeelWidth
    End Function
    Friend Shared Function Invoke(o As Last) As Double
        Return o.HeelWidth
    End Function
End Class
