''' <summary>
''' Returns the insert's IsShell flag, the value that InsertFlagSetter01.SetFlag writes.
''' </summary>
Friend NotInheritable Class InsertFlagReaderA
    Friend Shared Function Read(ByVal s As Insert) As Boolean
        Return s.IsShell
    End Function
End Class
