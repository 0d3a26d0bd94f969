''' <summary>
''' Returns the panel's ValueBox14 control, typed only as a general Windows Forms Control.
''' </summary>
Friend NotInheritable Class InsertFootTextEdit
    Friend Shared Function FromPanel(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox14
    End Function
End Class
