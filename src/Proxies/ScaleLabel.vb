''' <summary>
''' Returns the panel's ValueBox9 text box so that callers can read or set it.
''' </summary>
Friend NotInheritable Class ScaleLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox9
    End Function
End Class
