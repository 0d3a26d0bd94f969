''' <summary>
''' Returns the panel's ValueBox1 control, typed only as a general Control.
''' </summary>
Friend NotInheritable Class FieldTextEdit
    Friend Shared Function FromPanel(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox1
    End Function
End Class
