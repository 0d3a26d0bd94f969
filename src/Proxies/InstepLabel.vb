''' <summary>
''' Returns the ValueBox19 text box of the given BrariRexPanel.
''' </summary>
Friend NotInheritable Class InstepLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox19
    End Function
End Class
