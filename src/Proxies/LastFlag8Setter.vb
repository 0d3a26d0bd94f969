''' <summary>
''' Apply writes value to AutoDorsalAngleAtIp on the Last, unconditionally.
''' </summary>
Friend NotInheritable Class LastFlag8Setter
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Boolean)
        l.AutoDorsalAngleAtIp = value
    End Sub
End Class
