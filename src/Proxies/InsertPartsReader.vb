Friend NotInheritable Class InsertPartsReader
    Friend Shared Function GetParts(o As Insert) As Rhino.Geometry.Brep()
        Return o.Parts
    End Function
End Class
