''' <summary>
''' Sets IncludeInsert on an Insert; InsertOptionReaderA, InsertStateCheck and InsertValidator all
''' read this flag.
''' </summary>
Friend NotInheritable Class InsertOptionWriterA
    Friend Shared Sub SetValue(o As Insert, value As Boolean)
        o.IncludeInsert = value
    End Sub
End Class
