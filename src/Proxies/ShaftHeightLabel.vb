''' <summary>
''' Returns the panel's ValueBox13 text box itself, not a copy of its text.
''' </summary>
Friend NotInheritable Class ShaftHeightLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox13
    End Function
End Class
