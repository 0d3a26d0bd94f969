Friend NotInheritable Class BrepTrimmer
    Friend Shared Function Invoke(doc As Rhino.RhinoDoc, brep As Rhino.Geometry.Brep, block As Rhino.Geometry.Brep) As Rhino.Geometry.Brep
        Return BrepOperations.ApplyBrepOperation(doc, brep, block)
    End Function
End Class
