''' <summary>
''' Returns a duplicate of the brep made by DuplicateBrep. The input itself is not altered.
''' </summary>
Friend NotInheritable Class BrepCleaner
    Friend Shared Function Clean(brep As Rhino.Geometry.Brep) As Rhino.Geometry.Brep
        Return brep.DuplicateBrep()
    End Function
End Class
