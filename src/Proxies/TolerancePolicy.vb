''' <summary>
''' All three methods, wmw, GetValue and GetTolerance, return the same value, the foot's HeelWidth,
''' so callers may use whichever name they hold.
''' </summary>
Friend NotInheritable Class TolerancePolicy
    Friend Shared Function wmw(foot As Foot) As Double
        Return foot.HeelWidth
    End Function
    Friend Shared Function GetValue(foot As Foot) As Double
        Return foot.HeelWidth
    End Function
    Friend Shared Function GetTolerance(o As Foot) As Double
        Return o.HeelWidth
    End Function
End Class
