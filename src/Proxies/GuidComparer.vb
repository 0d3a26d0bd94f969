''' <summary>
''' Compares two Guids by value; AreEqual and Invoke always give the same result.
''' </summary>
Friend NotInheritable Class GuidComparer
    Friend Shared Function AreEqual(a As Guid, b As Guid) As Boolean
        Return a = b
    End Function
    Friend Shared Function Invoke(a As Guid, b As Guid) As Boolean
        Return a = b
    End Function
End Class
