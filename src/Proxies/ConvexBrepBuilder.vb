''' <summary>
''' Returns a duplicate of the given Brep, leaving the original untouched.
''' </summary>
Friend NotInheritable Class ConvexBrepBuilder
    Friend Shared Function Create(brep As Rhino.Geometry.Brep) As Rhino.Geometry.Brep
        Return brep.DuplicateBrep()
    End Function
End Class
