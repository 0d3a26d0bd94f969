''' <summary>
''' Returns the insert's MakePositive flag, the value that InsertFlagSetter02.SetFlag writes.
''' </summary>
Friend NotInheritable Class InsertFlagReaderB
    Friend Shared Function Read(ByVal s As Insert) As Boolean
        Return s.MakePositive
    End Function
End Class
