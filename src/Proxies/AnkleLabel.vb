''' <summary>
''' Returns the panel's ValueBox23 as a TextBox, not as a general Control.
''' </summary>
Friend NotInheritable Class AnkleLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox23
    End Function
End Class
