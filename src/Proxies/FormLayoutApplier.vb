''' <summary>
''' Stores the given flag in the OptionsForm's BuildInsertBodyWasTrue, overwriting any earlier
''' value.
''' </summary>
Friend NotInheritable Class FormLayoutApplier
    Friend Shared Sub Apply(ByVal f As OptionsForm, ByVal value As Boolean)
        f.BuildInsertBodyWasTrue = value
    End Sub
End Class
