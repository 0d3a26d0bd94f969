''' <summary>
''' Returns the InsertVisible flag stored on an Insert.
''' </summary>
Friend NotInheritable Class InsertVisibleReader
    Friend Shared Function Read(o As Insert) As Boolean
        Return o.InsertVisible
    End Function
End Class
