''' <summary>
''' Five shared functions, abpy among them, each return Rhino.RhinoDoc.ActiveDoc as it stands at the
''' moment of the call, so callers get whichever document Rhino has active then and nothing is
''' cached here.
''' </summary>
Friend NotInheritable Class ActiveDocumentProvider
    Friend Shared Function abpy() As Rhino.RhinoDoc
        Return Rhino.RhinoDoc.ActiveDoc
    End Function
    Friend Shared Function GetActive() As Rhino.RhinoDoc
        Return Rhino.RhinoDoc.ActiveDoc
    End Function
    Friend Shared Function GetActiveDoc() As Rhino.RhinoDoc
        Return Rhino.RhinoDoc.ActiveDoc
    End Function
    Friend Shared Function GetActiveDocument() As Rhino.RhinoDoc
        Return Rhino.RhinoDoc.ActiveDoc
    End Function
    Friend Shared Function GetDocument() As Rhino.RhinoDoc
        Return Rhino.RhinoDoc.ActiveDoc
    End Function
End Class
