''' <summary>
''' Returns the panel's ValueBox5 typed only as Control, so callers get Text and Enabled directly
''' but need a cast for TextBox-specific members.
''' </summary>
Friend NotInheritable Class SideTextEdit
    Friend Shared Function FromPanel(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox5
    End Function
End Class
