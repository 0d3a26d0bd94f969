''' <summary>
''' Restores the named view at index into view using RestoreAnimated, passes backgroundAnimation
''' through, and returns the table's Boolean result.
''' </summary>
Friend NotInheritable Class LayerApplierA
    Friend Shared Function Apply(views As Rhino.DocObjects.Tables.NamedViewTable, index As Integer, view As Rhino.Display.RhinoView, backgroundAnimation As Boolean) As Boolean
        Return views.RestoreAnimated(index, view, backgroundAnimation)
    End Function
End Class
