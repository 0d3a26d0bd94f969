''' <summary>
''' Empties Rhino's command history window through RhinoApp.ClearCommandHistoryWindow.
''' </summary>
Friend NotInheritable Class CacheClearer
    Friend Shared Sub Clear()
        Rhino.RhinoApp.ClearCommandHistoryWindow()
    End Sub
End Class
