''' <summary>
''' Returns the panel's ValueBox14 text box itself, not a copy of its text.
''' </summary>
Friend NotInheritable Class ShaftWidthLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox14
    End Function
End Class
