Friend NotInheritable Class BrepValidityChecker
    Friend Shared Function agta(brep As Rhino.Geometry.Brep) As Boolean
        Return brep.IsValid
    End Function
    Friend Shared Function IsValid(brep As Rhino.Geometry.Brep) As Boolean
        Return brep.IsValid
    End Function
End Class
