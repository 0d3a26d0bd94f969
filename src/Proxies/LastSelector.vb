''' <summary>
''' Forwards the document and ignorePersistentSelections flag to the last's SelectObjects.
''' </summary>
Friend NotInheritable Class LastSelector
    Friend Shared Sub Pick(part As Last, doc As Rhino.RhinoDoc, ignorePersistentSelections As Boolean)
        part.SelectObjects(doc, ignorePersistentSelections)
    End Sub
End Class
