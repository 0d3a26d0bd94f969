''' <summary>
''' Reads the BuildBottomBody Boolean flag from the given Bottom object.
''' </summary>
Friend NotInheritable Class SettingReaderC
    Friend Shared Function Read(ByVal b As Bottom) As Boolean
        Return b.BuildBottomBody
    End Function
End Class
