''' <summary>
''' Returns the Brep held in the Last's BLIA; AlternateObjectIdReader reads BLIAID.
''' </summary>
Friend NotInheritable Class AlternateBrepReader
    Friend Shared Function Read(o As Last) As Rhino.Geometry.Brep
        Return o.BLIA
    End Function
End Class
