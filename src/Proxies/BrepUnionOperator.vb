''' <summary>
''' Union forwards the document and both breps unchanged to
''' BrepOperations.ApplyBrepOperationAlternate and returns its single brep.
''' </summary>
Friend NotInheritable Class BrepUnionOperator
    Friend Shared Function Union(doc As Rhino.RhinoDoc, brep As Rhino.Geometry.Brep, block As Rhino.Geometry.Brep) As Rhino.Geometry.Brep
        Return BrepOperations.ApplyBrepOperationAlternate(doc, brep, block)
    End Function
End Class
