''' <summary>
''' Returns the Last's BLIAID, the id paired with the BLIA Brep.
''' </summary>
Friend NotInheritable Class ModelObjectReaderB
    Friend Shared Function GetObjectId(o As Last) As Guid
        Return o.BLIAID
    End Function
End Class
