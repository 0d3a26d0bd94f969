''' <summary>
''' Returns Brep.IsValid, the library's check that the brep's topology and geometry are consistent.
''' </summary>
Friend NotInheritable Class BrepValidityChecker
    Friend Shared Function IsValid(brep As Rhino.Geometry.Brep) As Boolean
        Return brep.IsValid
    End Function
End Class
