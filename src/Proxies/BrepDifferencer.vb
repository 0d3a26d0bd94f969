''' <summary>
''' Subtracts secondBrep from firstBrep with RhinoCommon's CreateBooleanDifference and returns the
''' resulting array of pieces unfiltered.
''' </summary>
Friend NotInheritable Class BrepDifferencer
    Friend Shared Function CreateBooleanDifference(firstBrep As Rhino.Geometry.Brep, secondBrep As Rhino.Geometry.Brep, tolerance As Double) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.CreateBooleanDifference(firstBrep, secondBrep, tolerance)
    End Function
End Class
