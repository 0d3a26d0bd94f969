''' <summary>
''' Calls Application.DoEvents to process the queued window messages, so other event handlers can
''' run before this call returns.
''' </summary>
Friend NotInheritable Class PanelSync
    Friend Shared Sub Update()
        Application.DoEvents()
    End Sub
End Class
