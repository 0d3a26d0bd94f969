''' <summary>
''' Writes Boolean flags onto an Insert: Write sets IncludeInsert, which InsertFlagReader reads
''' back.
''' </summary>
Friend NotInheritable Class InsertFlagSetter
    Friend Shared Sub Write(o As Insert, value As Boolean)
        o.IncludeInsert = value
    End Sub
End Class
''' <summary>
''' Sets IsShell, which InsertFlagReaderA.Read reads back.
''' </summary>
Friend NotInheritable Class InsertFlagSetter01
    Friend Shared Sub SetFlag(ByVal s As Insert, ByVal value As Boolean)
        s.IsShell = value
    End Sub
End Class
''' <summary>
''' Sets MakePositive, which InsertFlagReaderB.Read reads back.
''' </summary>
Friend NotInheritable Class InsertFlagSetter02
    Friend Shared Sub SetFlag(ByVal s As Insert, ByVal value As Boolean)
        s.MakePositive = value
    End Sub
End Class
