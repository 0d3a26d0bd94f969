Friend NotInheritable Class BottomSubDIdReader
    ''' <summary>
    ''' Returns BodyMainSubDID, the Guid that BottomIdWriter.Invoke stores.
    ''' </summary>
    Friend Shared Function Invoke(o As Bottom) As Guid
        Return o.BodyMainSubDID
    End Function
End Class
