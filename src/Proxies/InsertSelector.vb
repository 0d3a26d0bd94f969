''' <summary>
''' Passes the document and the ignorePersistentSelections flag to SelectObjects on the given
''' Insert.
''' </summary>
Friend NotInheritable Class InsertSelector
    Friend Shared Sub Pick(part As Insert, doc As Rhino.RhinoDoc, ignorePersistentSelections As Boolean)
        part.SelectObjects(doc, ignorePersistentSelections)
    End Sub
End Class
