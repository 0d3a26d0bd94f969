''' <summary>
''' Stores the given Guid in the insert's InsertTopSubDID property.
''' </summary>
Friend NotInheritable Class InsertIdWriter
    Friend Shared Sub Invoke(o As Insert, value As Guid)
        o.InsertTopSubDID = value
    End Sub
End Class
