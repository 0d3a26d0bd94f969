Friend NotInheritable Class BrepDifference
    Friend Shared Function Compute(firstSet As IEnumerable(Of Rhino.Geometry.Brep), secondSet As IEnumerable(Of Rhino.Geometry.Brep), tolerance As Double) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.CreateBooleanDifference(firstSet, secondSet, tolerance)
    End Function
    Friend Shared Function Compute(firstBrep As Rhino.Geometry.Brep, secondBrep As Rhino.Geometry.Brep, tolerance As Double) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.CreateBooleanDifference(firstBrep, secondBrep, tolerance)
    End Function
End Class
