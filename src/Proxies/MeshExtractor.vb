''' <summary>
''' Both methods return the object's runtime type, and passing Nothing throws at GetType.
''' </summary>
Friend NotInheritable Class MeshExtractor
    Friend Shared Function Extract(o As Object) As System.Type
        Return o.GetType()
    End Function
    Friend Shared Function GetObjectType(o As Object) As System.Type
        Return o.GetType()
    End Function
End Class
