Friend NotInheritable Class DocumentValidator
    ' The document holds the foot's objects: BrepOperations' first selection test (MainForm reads
    ' the foot from the document only when it holds).
    Friend Shared Function Validate(doc As Rhino.RhinoDoc) As Boolean
        Return BrepOperations.HasSelectedCurveObjects(doc)
    End Function
    Friend Shared Function IsValid(doc As Rhino.RhinoDoc) As Boolean
        Return BrepOperations.HasSelectedCurveObjects(doc)
    End Function
End Class
