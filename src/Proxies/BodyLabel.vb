''' <summary>
''' Returns the ValueBox2 text box of a BrariRexPanel, so callers can read or write its text.
''' </summary>
Friend NotInheritable Class BodyLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox2
    End Function
End Class
