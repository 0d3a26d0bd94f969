''' <summary>
''' Reports the IncludeBottomWasTrue flag of the options form.
''' </summary>
Friend NotInheritable Class CurveOptionState
    Friend Shared Function Read(ByVal f As OptionsForm) As Boolean
        Return f.IncludeBottomWasTrue
    End Function
End Class
