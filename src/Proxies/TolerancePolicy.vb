Friend NotInheritable Class TolerancePolicy
    Friend Shared Function GetValue(o As Foot) As Double
        Return o.HeelWidth
    End Function
    Friend Shared Function GetTolerance(o As Foot) As Double
        Return o.HeelWidth
    End Function
End Class
