''' <summary>
''' Apply writes the Boolean into ManualVampCSShape on the supplied Last.
''' </summary>
Friend NotInheritable Class LastFlag5Setter
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Boolean)
        l.ManualVampCSShape = value
    End Sub
End Class
