''' <summary>
''' Returns the Guid in the Last's BLIAID, alongside AlternateBrepReader's BLIA Brep.
''' </summary>
Friend NotInheritable Class AlternateObjectIdReader
    Friend Shared Function Read(o As Last) As Guid
        Return o.BLIAID
    End Function
End Class
