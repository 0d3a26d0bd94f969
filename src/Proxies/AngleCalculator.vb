Friend NotInheritable Class AngleCalculator
    Friend Shared Function GetAngle(o As Last) As Double
        Return o.WedgeAngle
    End Function
    Friend Shared Function Calculate(o As Last) As Double
        Return o.WedgeAngle
    End Function
End Class
