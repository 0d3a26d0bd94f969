''' <summary>
''' Apply writes value into ManualBallBreakPointAngle, True or False, with no other effect here.
''' </summary>
Friend NotInheritable Class LastFlag12Setter
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Boolean)
        l.ManualBallBreakPointAngle = value
    End Sub
End Class
