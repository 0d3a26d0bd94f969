''' <summary>
''' Apply writes ConstrainLastBottomFromTwist on the Last to the given Boolean.
''' </summary>
Friend NotInheritable Class LastFlag2Setter
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Boolean)
        l.ConstrainLastBottomFromTwist = value
    End Sub
End Class
