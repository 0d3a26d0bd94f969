''' <summary>
''' Passes the flag on to BrariRexPanel's shared SidePanelButtonEnableStatusChange routine.
''' </summary>
Friend NotInheritable Class ScriptingState
    Friend Shared Sub SetEnabled(value As Boolean)
        BrariRexPanel.SidePanelButtonEnableStatusChange(value)
    End Sub
End Class
