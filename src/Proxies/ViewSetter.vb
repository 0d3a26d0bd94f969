''' <summary>
''' Four members that each store the Boolean in Last.MorphCreditUsed. They set no view and differ
''' only in name.
''' </summary>
Friend NotInheritable Class ViewSetter
    Friend Shared Sub SetValue(last As Last, value As Boolean)
        last.MorphCreditUsed = value
    End Sub
    Friend Shared Sub SetView(last As Last, value As Boolean)
        last.MorphCreditUsed = value
    End Sub
    Friend Shared Sub Show(last As Last, value As Boolean)
        last.MorphCreditUsed = value
    End Sub
    Friend Shared Sub twf(last As Last, value As Boolean)
        last.MorphCreditUsed = value
    End Sub
End Class

