Friend NotInheritable Class BottomSelector
    ''' <summary>
    ''' Selects the Bottom's objects in the document, passing the persistent-selection flag straight
    ''' through.
    ''' </summary>
    Friend Shared Sub Pick(part As Bottom, doc As Rhino.RhinoDoc, ignorePersistentSelections As Boolean)
        part.SelectObjects(doc, ignorePersistentSelections)
    End Sub
End Class
