Friend NotInheritable Class YXZTextEdit
    ''' <summary>
    ''' Returns the panel's ValueBox3, typed as a general Windows Forms Control.
    ''' </summary>
    Friend Shared Function FromPanel(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox3
    End Function
End Class
