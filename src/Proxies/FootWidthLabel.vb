''' <summary>
''' Returns the panel's ValueBox16 control itself, not its text.
''' </summary>
Friend NotInheritable Class FootWidthLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox16
    End Function
End Class
