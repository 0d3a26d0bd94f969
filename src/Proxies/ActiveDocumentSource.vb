''' <summary>
''' All five shared functions read Rhino.RhinoDoc.ActiveDoc afresh on each call and return it as is,
''' so two calls can return different documents if the active one changes in between.
''' </summary>
Friend NotInheritable Class ActiveDocumentSource
    Friend Shared Function GetActiveDocument() As Rhino.RhinoDoc
        Return Rhino.RhinoDoc.ActiveDoc
    End Function
    Friend Shared Function GetDocument() As Rhino.RhinoDoc
        Return Rhino.RhinoDoc.ActiveDoc
    End Function
    Friend Shared Function Current() As Rhino.RhinoDoc
        Return Rhino.RhinoDoc.ActiveDoc
    End Function
    Friend Shared Function [Get]() As Rhino.RhinoDoc
        Return Rhino.RhinoDoc.ActiveDoc
    End Function
    Friend Shared Function GetActiveDoc() As Rhino.RhinoDoc
        Return Rhino.RhinoDoc.ActiveDoc
    End Function
End Class
