''' <summary>
''' Returns the ValueBox7 text box of a BrariRexPanel, so callers can read or write its text.
''' </summary>
Friend NotInheritable Class BodyXLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox7
    End Function
End Class
