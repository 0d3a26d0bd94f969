''' <summary>
''' FromPanel returns the panel's ValueBox8, typed only as a general Windows Forms Control.
''' </summary>
Friend NotInheritable Class AnchorTextEdit
    Friend Shared Function FromPanel(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox8
    End Function
End Class
