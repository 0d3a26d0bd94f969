Friend NotInheritable Class WidthLabel
    ''' <summary>
    ''' Returns the ValueBox6 text box of the given BrariRexPanel so callers can read or write it.
    ''' </summary>
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox6
    End Function
End Class
