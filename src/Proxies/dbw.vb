Friend NotInheritable Class dbw
    ''' <summary>
    ''' Passes the object name to BrepOperations.ValidateLicensedObject and returns its Boolean
    ''' result unchanged.
    ''' </summary>
    Friend Shared Function abac(objectName As String) As Boolean
        Return BrepOperations.ValidateLicensedObject(objectName)
    End Function
End Class
