''' <summary>
''' Reads the ManualWaistGirth Boolean flag from the given Last object.
''' </summary>
Friend NotInheritable Class SettingReaderK
    Friend Shared Function Read(ByVal l As Last) As Boolean
        Return l.ManualWaistGirth
    End Function
End Class
