''' <summary>
''' Returns the Last's BLSubDID Guid; Guid is a structure, so it is copied.
''' </summary>
Friend NotInheritable Class nb
    Friend Shared Function txb(o As Last) As Guid
        Return o.BLSubDID
    End Function
End Class
