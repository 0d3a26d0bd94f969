''' <summary>
''' Four members that each return the Guid of the view's active viewport: an id, not a name or a
''' viewport object. ViewAnnotator takes such an id to add a named view.
''' </summary>
Friend NotInheritable Class ViewportTools
    Friend Shared Function GetName(view As Rhino.Display.RhinoView) As Guid
        Return view.ActiveViewportID
    End Function
    Friend Shared Function GetViewportName(view As Rhino.Display.RhinoView) As Guid
        Return view.ActiveViewportID
    End Function
    Friend Shared Function GetViewportId(view As Rhino.Display.RhinoView) As Guid
        Return view.ActiveViewportID
    End Function
    Friend Shared Function GetViewport(view As Rhino.Display.RhinoView) As Guid
        Return view.ActiveViewportID
    End Function
End Class
