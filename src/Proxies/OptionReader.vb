Friend NotInheritable Class OptionReader
    Friend Shared Function IsEnabled(l As Last) As Boolean
        Return l.IncludeThongSlot
    End Function
End Class
