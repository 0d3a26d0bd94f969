Friend NotInheritable Class BottomObjectWriter
    ' Bottom.CommitObject stands in Bottom.14.vb, not yet in the build: the call is late-bound
    ' until that file builds.
    Friend Shared Sub AddToDocument(o As Object, doc As Rhino.RhinoDoc, cancel As Boolean)
        o.CommitObject(doc, cancel)
    End Sub
End Class
