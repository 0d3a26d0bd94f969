''' <summary>
''' Passes value to the shared BrariRexPanel.SidePanelButtonEnableStatusChange, so no panel instance
''' is needed.
''' </summary>
Friend NotInheritable Class CommandState
    Friend Shared Sub SetReady(value As Boolean)
        BrariRexPanel.SidePanelButtonEnableStatusChange(value)
    End Sub
End Class
