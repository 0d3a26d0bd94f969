Friend NotInheritable Class BottomObjectWriter
    ' The bottom's add step of this version is BakeObjects (Bottom.BakeObjects.vb), the twin of the last's
    ' AddToDocument; it has no partial mode, so the flag (always off here) is not passed on.
    Friend Shared Sub AddToDocument(b As Bottom, doc As Rhino.RhinoDoc, cancel As Boolean)
        b.BakeObjects(doc)
    End Sub
End Class
