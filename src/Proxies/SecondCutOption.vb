''' <summary>
''' Reads the IncludeThongSlotWasTrue flag from an OptionsForm as a Boolean.
''' </summary>
Friend NotInheritable Class SecondCutOption
    Friend Shared Function Read(ByVal f As OptionsForm) As Boolean
        Return f.IncludeThongSlotWasTrue
    End Function
End Class
