''' <summary>
''' Provides boolean difference in two forms. The Compute overloads call RhinoCommon's
''' CreateBooleanDifference on two sets or on two single breps and return the raw result array.
''' BrepDifference2 instead routes a document-bound pair through BrepOperations.ApplyBrepOperation
''' and returns a single brep.
''' </summary>
Friend NotInheritable Class BrepDifference
    ''' <summary>
    ''' The breps of secondSet are taken away from those of firstSet, so the array can hold several
    ''' resulting pieces.
    ''' </summary>
    Friend Shared Function Compute(firstSet As IEnumerable(Of Rhino.Geometry.Brep), secondSet As IEnumerable(Of Rhino.Geometry.Brep), tolerance As Double) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.CreateBooleanDifference(firstSet, secondSet, tolerance)
    End Function
    Friend Shared Function Compute(firstBrep As Rhino.Geometry.Brep, secondBrep As Rhino.Geometry.Brep, tolerance As Double) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.CreateBooleanDifference(firstBrep, secondBrep, tolerance)
    End Function
End Class
Friend NotInheritable Class BrepDifference2
    ' The second solid taken from the first at the document: BrepOperations.ApplyBrepOperation.
    Friend Shared Function uqx(doc As Rhino.RhinoDoc, brep As Rhino.Geometry.Brep, block As Rhino.Geometry.Brep) As Rhino.Geometry.Brep
        Return BrepOperations.ApplyBrepOperation(doc, brep, block)
    End Function
End Class
