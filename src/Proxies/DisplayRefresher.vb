''' <summary>
''' Turns redrawing of a Rhino view table on or off by setting RedrawEnabled; all seven methods make
''' the same single assignment, so callers may use any of the names. While it is False, Rhino does
''' not repaint the viewports, so views stay as they were until a caller sets it back to True.
''' </summary>
Friend NotInheritable Class DisplayRefresher
    Friend Shared Sub Invoke(views As Rhino.DocObjects.Tables.ViewTable, enabled As Boolean)
        views.RedrawEnabled = enabled
    End Sub
    Friend Shared Sub Redraw(views As Rhino.DocObjects.Tables.ViewTable, enabled As Boolean)
        views.RedrawEnabled = enabled
    End Sub
    Friend Shared Sub Refresh(views As Rhino.DocObjects.Tables.ViewTable, enabled As Boolean)
        views.RedrawEnabled = enabled
    End Sub
    Friend Shared Sub SetEnabled(views As Rhino.DocObjects.Tables.ViewTable, enabled As Boolean)
        views.RedrawEnabled = enabled
    End Sub
    Friend Shared Sub SetRedraw(views As Rhino.DocObjects.Tables.ViewTable, enabled As Boolean)
        views.RedrawEnabled = enabled
    End Sub
    Friend Shared Sub SetRedrawEnabled(views As Rhino.DocObjects.Tables.ViewTable, enabled As Boolean)
        views.RedrawEnabled = enabled
    End Sub
    Friend Shared Sub tyd(views As Rhino.DocObjects.Tables.ViewTable, enabled As Boolean)
        views.RedrawEnabled = enabled
    End Sub
End Class

