''' <summary>
''' Returns the StatusLabel1 label of the given BrariRexPanel.
''' </summary>
Friend NotInheritable Class ListControlReader
    Friend Shared Function GetControl(p As BrariRexPanel) As Label
        Return p.StatusLabel1
    End Function
End Class
