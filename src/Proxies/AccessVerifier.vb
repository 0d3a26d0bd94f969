''' <summary>
''' Verify passes the object name to BrepOperations.ValidateLicensedObject and returns its Boolean
''' result unchanged.
''' </summary>
Friend NotInheritable Class AccessVerifier
    Friend Shared Function Verify(objectName As String) As Boolean
        Return BrepOperations.ValidateLicensedObject(objectName)
    End Function
End Class
