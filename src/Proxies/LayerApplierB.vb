''' <summary>
''' Restores the named view at index into view with plain Restore instead of RestoreAnimated,
''' passing the flag through and returning its Boolean.
''' </summary>
Friend NotInheritable Class LayerApplierB
    Friend Shared Function Apply(views As Rhino.DocObjects.Tables.NamedViewTable, index As Integer, view As Rhino.Display.RhinoView, backgroundAnimation As Boolean) As Boolean
        Return views.Restore(index, view, backgroundAnimation)
    End Function
End Class
