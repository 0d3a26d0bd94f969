Friend NotInheritable Class BottomIdWriter
    ''' <summary>
    ''' Stores a Guid in BodyMainSubDID; BottomSubDIdReader.Invoke reads it back.
    ''' </summary>
    Friend Shared Sub Invoke(o As Bottom, value As Guid)
        o.BodyMainSubDID = value
    End Sub
End Class
