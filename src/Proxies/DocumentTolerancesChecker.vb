''' <summary>
''' Report whether BrepOperations.HasPreviewableSelection holds for the document; Check, twb and
''' IsValid pass the answer through identically.
''' </summary>
Friend NotInheritable Class DocumentTolerancesChecker
    Friend Shared Function Check(doc As Rhino.RhinoDoc) As Boolean
        Return BrepOperations.HasPreviewableSelection(doc)
    End Function
    Friend Shared Function twb(doc As Rhino.RhinoDoc) As Boolean
        Return BrepOperations.HasPreviewableSelection(doc)
    End Function
    Friend Shared Function IsValid(doc As Rhino.RhinoDoc) As Boolean
        Return BrepOperations.HasPreviewableSelection(doc)
    End Function
End Class
