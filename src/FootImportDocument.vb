Imports Rhino

''' <summary>The foot import form's document step (ImportFootForm).</summary>
Friend Module FootImportDocument
    ''' <summary>Clears the document for a new foot: every object goes, the plug-in's tool objects with it.</summary>
    Friend Function ClearDocument(doc As RhinoDoc) As Boolean
        Return BrepOperations.ResetDocumentObjects(doc)
    End Function
End Module
