''' <summary>
''' Returns the ValueBox21 text box of a BrariRexPanel, so callers can read or write its text.
''' </summary>
Friend NotInheritable Class ArchLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox21
    End Function
End Class
