''' <summary>
''' Returns the BLIATrimmedByOrthotic Brep held by the given Last.
''' </summary>
Friend NotInheritable Class SecondaryAlternateBrepReader
    Friend Shared Function Read(o As Last) As Rhino.Geometry.Brep
        Return o.BLIATrimmedByOrthotic
    End Function
End Class
