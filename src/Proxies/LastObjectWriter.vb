Friend NotInheritable Class LastObjectWriter
    ' Last.AddToDocument stands in Last.45.vb, not yet in the build: the call is late-bound until
    ' that file builds.
    Friend Shared Sub AddToDocument(o As Object, doc As Rhino.RhinoDoc, baseOnly As Boolean)
        o.AddToDocument(doc, baseOnly)
    End Sub
End Class
