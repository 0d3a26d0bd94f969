''' <summary>
''' Stores a Guid into the BLIASubDID property of a Last.
''' </summary>
Friend NotInheritable Class SecondaryIdWriter
    Friend Shared Sub Invoke(o As Last, value As Guid)
        o.BLIASubDID = value
    End Sub
End Class
