''' <summary>
''' Sets the InsertVisible flag; InsertVisibleReader reads it back.
''' </summary>
Friend NotInheritable Class InsertVisibleWriter
    Friend Shared Sub Write(o As Insert, value As Boolean)
        o.InsertVisible = value
    End Sub
End Class
