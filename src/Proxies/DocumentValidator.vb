''' <summary>
''' Report whether BrepOperations.HasSelectedCurveObjects holds for the document; Validate and
''' IsValid return the same answer.
''' </summary>
Friend NotInheritable Class DocumentValidator
    Friend Shared Function Validate(doc As Rhino.RhinoDoc) As Boolean
        Return BrepOperations.HasSelectedCurveObjects(doc)
    End Function
    Friend Shared Function IsValid(doc As Rhino.RhinoDoc) As Boolean
        Return BrepOperations.HasSelectedCurveObjects(doc)
    End Function
End Class
