''' <summary>
''' Returns the panel's ValueBox13 control as a plain Windows Forms Control.
''' </summary>
Friend NotInheritable Class Spare2TextEdit
    Friend Shared Function FromPanel(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox13
    End Function
End Class
