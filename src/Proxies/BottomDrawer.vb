''' <summary>
''' Calls Draw on the given Bottom part and passes the document along.
''' </summary>
Friend NotInheritable Class BottomDrawer
    Friend Shared Sub Draw(part As Bottom, doc As Rhino.RhinoDoc)
        part.Draw(doc)
    End Sub
End Class
