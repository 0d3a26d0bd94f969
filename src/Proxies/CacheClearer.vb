Friend NotInheritable Class CacheClearer
    Friend Shared Sub Clear()
        Rhino.RhinoApp.ClearCommandHistoryWindow()
    End Sub
    Friend Shared Sub tvx()
        Rhino.RhinoApp.ClearCommandHistoryWindow()
    End Sub
End Class
