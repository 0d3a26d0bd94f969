''' <summary>
''' Returns the ValueBox3 text box of a BrariRexPanel, so callers can read or write its text.
''' </summary>
Friend NotInheritable Class BodyYLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox3
    End Function
End Class
