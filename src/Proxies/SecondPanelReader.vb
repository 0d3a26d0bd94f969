''' <summary>
''' Returns the StatusLabel1 Label of a BrariRexPanel, a label rather than a panel.
''' </summary>
Friend NotInheritable Class SecondPanelReader
    Friend Shared Function GetPanel(p As BrariRexPanel) As Label
        Return p.StatusLabel1
    End Function
End Class
