''' <summary>
''' Deselects every object in whichever Rhino document is currently active.
''' </summary>
Friend NotInheritable Class SelectionCleaner
    Friend Shared Sub Clear()
        Rhino.RhinoDoc.ActiveDoc.Objects.UnselectAll()
    End Sub
End Class
