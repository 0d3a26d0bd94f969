''' <summary>
''' Apply sets ManualLastTopLength to the given Boolean on the Last.
''' </summary>
Friend NotInheritable Class LastFlag4Setter
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Boolean)
        l.ManualLastTopLength = value
    End Sub
End Class
