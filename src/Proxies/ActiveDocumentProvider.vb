Friend NotInheritable Class ActiveDocumentProvider
    Friend Shared Function abpy() As Rhino.RhinoDoc
        Return Rhino.RhinoDoc.ActiveDoc
    End Function
End Class
