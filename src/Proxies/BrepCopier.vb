''' <summary>
''' Returns an independent copy of the brep made with DuplicateBrep, leaving the input untouched.
''' </summary>
Friend NotInheritable Class BrepCopier
    Friend Shared Function Copy(brep As Rhino.Geometry.Brep) As Rhino.Geometry.Brep
        Return brep.DuplicateBrep()
    End Function
End Class
