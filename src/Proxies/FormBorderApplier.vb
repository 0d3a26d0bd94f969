''' <summary>
''' Apply stores the Boolean in the OptionsForm's IncludeBottomWasTrue property.
''' </summary>
Friend NotInheritable Class FormBorderApplier
    Friend Shared Sub Apply(ByVal f As OptionsForm, ByVal value As Boolean)
        f.IncludeBottomWasTrue = value
    End Sub
End Class
