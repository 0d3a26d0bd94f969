Friend NotInheritable Class ConditionCheck
    Friend Shared Function IsMet(l As Last) As Boolean
        Return l.IncludeSandal
    End Function
End Class
