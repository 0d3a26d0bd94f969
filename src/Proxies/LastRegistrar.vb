''' <summary>
''' Adds the last to the document with baseOnly fixed at False.
''' </summary>
Friend NotInheritable Class LastRegistrar
    Friend Shared Sub Register(o As Last, doc As Rhino.RhinoDoc)
        o.AddToDocument(doc, False)
    End Sub
End Class
