''' <summary>
''' Returns the panel's ValueBox12 control as a plain Windows Forms Control.
''' </summary>
Friend NotInheritable Class Spare1TextEdit
    Friend Shared Function FromPanel(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox12
    End Function
End Class
