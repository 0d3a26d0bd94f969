''' <summary>
''' Returns the ValueBox2 control of a BrariRexPanel as a plain Control.
''' </summary>
Friend NotInheritable Class CoorTextEdit
    Friend Shared Function FromPanel(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox2
    End Function
End Class
