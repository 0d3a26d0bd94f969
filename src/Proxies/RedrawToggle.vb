''' <summary>
''' Sets RedrawEnabled on the views of the active document, so Rhino.RhinoDoc.ActiveDoc must be
''' non-Nothing when it is called.
''' </summary>
Friend NotInheritable Class RedrawToggle
    Friend Shared Sub SetEnabled(value As Boolean)
        Rhino.RhinoDoc.ActiveDoc.Views.RedrawEnabled = value
    End Sub
End Class
