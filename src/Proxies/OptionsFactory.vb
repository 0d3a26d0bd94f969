''' <summary>
''' Builds a new OptionsForm on every call, so no form instance is reused.
''' </summary>
Friend NotInheritable Class OptionsFactory
    Friend Shared Function Create() As OptionsForm
        Return New OptionsForm()
    End Function
End Class
