''' <summary>
''' Returns the panel's ValueBox4 as a TextBox; AnkleLabel returns ValueBox23 the same way.
''' </summary>
Friend NotInheritable Class AngleLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox4
    End Function
End Class
