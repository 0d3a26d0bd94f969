''' <summary>
''' Stores the given flag in the OptionsForm's IncludeThongSlotWasTrue, replacing the earlier value.
''' </summary>
Friend NotInheritable Class FormVisibilityApplier
    Friend Shared Sub Apply(ByVal f As OptionsForm, ByVal value As Boolean)
        f.IncludeThongSlotWasTrue = value
    End Sub
End Class
