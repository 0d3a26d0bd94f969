''' <summary>
''' Returns the BLTrimmedByOrthotic Brep held by the given Last.
''' </summary>
Friend NotInheritable Class SecondaryBrepReader
    Friend Shared Function Read(o As Last) As Rhino.Geometry.Brep
        Return o.BLTrimmedByOrthotic
    End Function
End Class
