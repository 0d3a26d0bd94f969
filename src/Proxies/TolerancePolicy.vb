Friend NotInheritable Class TolerancePolicy
    Friend Shared Function GetValue(o As Foot) As Double
        Return o.HeelWidth
    End Function
    Friend Shared Function GetTolerance(o As Foot) As Double
        Return o.HeelWidth
    End Function
    Friend Shared Function wmw(foot As Foot) As Double
        Return foot.WaistGirth
    End Function
End Class
