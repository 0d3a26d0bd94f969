''' <summary>
''' Returns the ToeStyleNumber of the given Last as a Double.
''' </summary>
Friend NotInheritable Class SettingReaderAC
    Friend Shared Function Read(ByVal l As Last) As Double
        Return l.ToeStyleNumber
    End Function
End Class
