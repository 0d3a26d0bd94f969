''' <summary>
''' Stores the given flag in the OptionsForm's TrimLastByInsertSurfaceWasTrue, replacing the earlier
''' value.
''' </summary>
Friend NotInheritable Class FormSizeApplier
    Friend Shared Sub Apply(ByVal f As OptionsForm, ByVal value As Boolean)
        f.TrimLastByInsertSurfaceWasTrue = value
    End Sub
End Class
