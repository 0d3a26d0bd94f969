''' <summary>
''' Returns the Last's BLID, the id paired with the BL Brep.
''' </summary>
Friend NotInheritable Class ModelObjectReaderA
    Friend Shared Function GetObjectId(o As Last) As Guid
        Return o.BLID
    End Function
End Class
