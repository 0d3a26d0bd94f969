''' <summary>
''' Restores the named view at the given index into the view without animation and returns whether
''' that succeeded.
''' </summary>
Friend NotInheritable Class NamedViewRestorer
    Friend Shared Function Restore(views As Rhino.DocObjects.Tables.NamedViewTable, index As Integer, view As Rhino.Display.RhinoView, backgroundAnimation As Boolean) As Boolean
        Return views.Restore(index, view, backgroundAnimation)
    End Function
End Class
