''' <summary>
''' Passes value unchanged to BrariRexPanel.SidePanelButtonEnableStatusChange and does nothing else.
''' </summary>
Friend NotInheritable Class ButtonStateSetter
    Friend Shared Sub SetEnabled(value As Boolean)
        BrariRexPanel.SidePanelButtonEnableStatusChange(value)
    End Sub
End Class
