Friend NotInheritable Class BrepDifference
    Friend Shared Function Compute(firstBrep As Rhino.Geometry.Brep, secondBrep As Rhino.Geometry.Brep, tolerance As Double) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.CreateBooleanDifference(firstBrep, secondBrep, tolerance)
    End Function
End Class
