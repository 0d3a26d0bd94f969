Friend NotInheritable Class YZTextEdit
    ''' <summary>
    ''' Returns the panel's ValueBox4, typed as a general Windows Forms Control.
    ''' </summary>
    Friend Shared Function FromPanel(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox4
    End Function
End Class
