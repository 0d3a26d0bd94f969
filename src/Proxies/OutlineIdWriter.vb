''' <summary>
''' Stores a Guid as the Insert's InsertBodyID.
''' </summary>
Friend NotInheritable Class OutlineIdWriter
    Friend Shared Sub [Set](o As Insert, value As Guid)
        o.InsertBodyID = value
    End Sub
End Class
