''' <summary>
''' Returns the panel's ValueBox11, typed as a plain Control.
''' </summary>
Friend NotInheritable Class ConnectTextEdit
    Friend Shared Function FromPanel(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox11
    End Function
End Class
