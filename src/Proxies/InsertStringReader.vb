''' <summary>
''' Returns an Insert's Orientation string, which InsertSetter02 writes.
''' </summary>
Friend NotInheritable Class InsertStringReader
    Friend Shared Function Read(ByVal s As Insert) As String
        Return s.Orientation
    End Function
End Class
