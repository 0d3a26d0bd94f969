''' <summary>
''' Reads the DontGradeSupportBase Boolean flag from the given Bottom object.
''' </summary>
Friend NotInheritable Class SettingReaderZ
    Friend Shared Function Read(ByVal b As Bottom) As Boolean
        Return b.DontGradeSupportBase
    End Function
End Class
