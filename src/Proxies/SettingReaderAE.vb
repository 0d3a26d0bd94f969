''' <summary>
''' Reads the PostShell Boolean flag from the given Insert object.
''' </summary>
Friend NotInheritable Class SettingReaderAE
    Friend Shared Function Read(ByVal s As Insert) As Boolean
        Return s.PostShell
    End Function
End Class
