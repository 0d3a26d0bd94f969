''' <summary>
''' Returns a BrariRexPanel's ValueBox9, typed only as a general Control.
''' </summary>
Friend NotInheritable Class PatternTextEdit
    Friend Shared Function FromPanel(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox9
    End Function
End Class
