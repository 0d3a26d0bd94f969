Friend NotInheritable Class BrepUnionizer
    ' Two solids joined at the document: BrepOperations.ApplyBrepOperationAlternate.
    Friend Shared Function wli(doc As Rhino.RhinoDoc, brep As Rhino.Geometry.Brep, block As Rhino.Geometry.Brep) As Rhino.Geometry.Brep
        Return BrepOperations.ApplyBrepOperationAlternate(doc, brep, block)
    End Function
End Class
