''' <summary>
''' Returns the panel's ValueBox15 control, typed only as a general Control.
''' </summary>
Friend NotInheritable Class ElseRotationFootTextEdit
    Friend Shared Function FromPanel(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox15
    End Function
End Class
