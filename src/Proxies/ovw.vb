''' <summary>
''' Clears the host's command history window through RhinoApp.
''' </summary>
Friend NotInheritable Class ovw
    Friend Shared Sub aynj()
        Rhino.RhinoApp.ClearCommandHistoryWindow()
    End Sub
End Class
