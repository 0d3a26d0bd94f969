''' <summary>
''' Returns the TextBox held in the given panel's ValueBox24 member.
''' </summary>
Friend NotInheritable Class CalfLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox24
    End Function
End Class
