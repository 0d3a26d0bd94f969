''' <summary>
''' Returns the BrariRexPanel's ValueBox11 text box so callers can read or fill it.
''' </summary>
Friend NotInheritable Class GirthLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox11
    End Function
End Class
