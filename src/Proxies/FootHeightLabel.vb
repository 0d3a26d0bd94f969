''' <summary>
''' Returns the panel's ValueBox26 control itself, not its text.
''' </summary>
Friend NotInheritable Class FootHeightLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox26
    End Function
End Class
