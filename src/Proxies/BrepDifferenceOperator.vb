''' <summary>
''' Subtract takes the cutter first but passes it second, after brep, to
''' BrepOperations.ApplyBrepOperation.
''' </summary>
Friend NotInheritable Class BrepDifferenceOperator
    Friend Shared Function Subtract(doc As Rhino.RhinoDoc, cutter As Rhino.Geometry.Brep, brep As Rhino.Geometry.Brep) As Rhino.Geometry.Brep
        Return BrepOperations.ApplyBrepOperation(doc, brep, cutter)
    End Function
End Class
