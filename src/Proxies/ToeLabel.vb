''' <summary>
''' Returns the panel's ValueBox22 text box for outside callers.
''' </summary>
Friend NotInheritable Class ToeLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox22
    End Function
End Class
