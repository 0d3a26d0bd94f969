''' <summary>
''' Binds the insert to a document by assigning doc to its Doc property.
''' </summary>
Friend NotInheritable Class InsertDocumentBinder
    Friend Shared Sub Apply(ByVal s As Insert, ByVal doc As Rhino.RhinoDoc)
        s.Doc = doc
    End Sub
End Class
