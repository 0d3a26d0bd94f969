''' <summary>
''' Returns the panel's ValueBox15 control itself, not its text.
''' </summary>
Friend NotInheritable Class FootLengthLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox15
    End Function
End Class
