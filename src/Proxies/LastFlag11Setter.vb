''' <summary>
''' Apply sets ManualToeWallCurveExitAngles on the Last to the supplied Boolean.
''' </summary>
Friend NotInheritable Class LastFlag11Setter
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Boolean)
        l.ManualToeWallCurveExitAngles = value
    End Sub
End Class
