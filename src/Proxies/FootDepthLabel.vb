''' <summary>
''' Returns the panel's ValueBox27 control itself, not its text.
''' </summary>
Friend NotInheritable Class FootDepthLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox27
    End Function
End Class
