''' <summary>
''' Returns the panel's ValueBox6, typed only as a general Windows Forms Control.
''' </summary>
Friend NotInheritable Class HoleTextEdit
    Friend Shared Function FromPanel(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox6
    End Function
End Class
