''' <summary>
''' Returns the panel's ValueBox7, typed only as a general Control.
''' </summary>
Friend NotInheritable Class ThirtyDTextEdit
    Friend Shared Function FromPanel(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox7
    End Function
End Class
