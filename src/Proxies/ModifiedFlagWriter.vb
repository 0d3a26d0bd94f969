''' <summary>
''' Sets the Rhino document's Modified flag to the given value.
''' </summary>
Friend NotInheritable Class ModifiedFlagWriter
    Friend Shared Sub SetModified(doc As Rhino.RhinoDoc, value As Boolean)
        doc.Modified = value
    End Sub
End Class
