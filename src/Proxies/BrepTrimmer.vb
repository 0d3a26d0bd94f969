''' <summary>
''' Groups three trims under one class, chosen by argument types. Invoke passes a document and two
''' breps to BrepOperations.ApplyBrepOperation. The vector overload of Trim hands brep, cutter and
''' axis to BrepOperations.SplitBrepsAlongDirection. The tolerance overload returns the array of
''' pieces that Brep.Trim keeps.
''' </summary>
Friend NotInheritable Class BrepTrimmer
    Friend Shared Function Invoke(doc As Rhino.RhinoDoc, brep As Rhino.Geometry.Brep, block As Rhino.Geometry.Brep) As Rhino.Geometry.Brep
        Return BrepOperations.ApplyBrepOperation(doc, brep, block)
    End Function
    ' As the bottom's body design (Bottom.DesignBodyForBottoms.vb) calls it:
    Friend Shared Function Trim(brep As Rhino.Geometry.Brep, cutter As Rhino.Geometry.Brep, axis As Rhino.Geometry.Vector3d) As Rhino.Geometry.Brep
        Return BrepOperations.SplitBrepsAlongDirection(brep, cutter, axis)
    End Function
    Friend Shared Function Trim(brep As Rhino.Geometry.Brep, cutter As Rhino.Geometry.Brep, tolerance As Double) As Rhino.Geometry.Brep()
        Return brep.Trim(cutter, tolerance)
    End Function
End Class
