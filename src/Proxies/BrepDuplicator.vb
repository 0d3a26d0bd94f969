''' <summary>
''' Duplicate and Invoke both return a fresh copy of the brep from DuplicateBrep. The input is not
''' modified.
''' </summary>
Friend NotInheritable Class BrepDuplicator
    Friend Shared Function Duplicate(ByVal brep As Rhino.Geometry.Brep) As Rhino.Geometry.Brep
        Return brep.DuplicateBrep()
    End Function
    Friend Shared Function Invoke(brep As Rhino.Geometry.Brep) As Rhino.Geometry.Brep
        Return brep.DuplicateBrep()
    End Function
End Class
