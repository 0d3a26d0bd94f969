''' <summary>
''' Stores the given flag in the OptionsForm's IncludeChopToeWasTrue, replacing whatever it held.
''' </summary>
Friend NotInheritable Class FormOptionApplier
    Friend Shared Sub Apply(ByVal f As OptionsForm, ByVal value As Boolean)
        f.IncludeChopToeWasTrue = value
    End Sub
End Class
