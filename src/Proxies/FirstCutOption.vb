''' <summary>
''' Read returns the options form's IncludeChopToeWasTrue flag, unchanged.
''' </summary>
Friend NotInheritable Class FirstCutOption
    Friend Shared Function Read(ByVal f As OptionsForm) As Boolean
        Return f.IncludeChopToeWasTrue
    End Function
End Class
