''' <summary>
''' All three functions return the runtime type of the object passed in. Passing Nothing raises
''' NullReferenceException, because GetType is called on it directly.
''' </summary>
Friend NotInheritable Class FormNameReader
    Friend Shared Function GetOwner(o As Object) As System.Type
        Return o.GetType()
    End Function
    Friend Shared Function Read(ByVal o As Object) As System.Type
        Return o.GetType()
    End Function
    Friend Shared Function GetTypeOf(ByVal o As Object) As System.Type
        Return o.GetType()
    End Function
End Class
