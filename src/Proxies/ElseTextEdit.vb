''' <summary>
''' Returns the panel's ValueBox10 control, typed only as a general Control.
''' </summary>
Friend NotInheritable Class ElseTextEdit
    Friend Shared Function FromPanel(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox10
    End Function
End Class
