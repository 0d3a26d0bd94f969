''' <summary>
''' Returns the BrariRexPanel's ValueBox12 text box, the one next to GirthLabel's ValueBox11.
''' </summary>
Friend NotInheritable Class HeelHeightLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox12
    End Function
End Class
