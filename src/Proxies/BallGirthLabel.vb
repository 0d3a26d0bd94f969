''' <summary>
''' Returns the ValueBox17 text box of a BrariRexPanel, so callers can read or write its text.
''' </summary>
Friend NotInheritable Class BallGirthLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox17
    End Function
End Class
