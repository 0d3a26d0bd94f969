''' <summary>
''' Apply writes value into GradeToeBoxHeightWithBallGirthHeight on the given Last.
''' </summary>
Friend NotInheritable Class LastFlag3Setter
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Boolean)
        l.GradeToeBoxHeightWithBallGirthHeight = value
    End Sub
End Class
