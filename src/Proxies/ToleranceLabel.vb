''' <summary>
''' Returns the panel's ValueBox18 text box exactly as the panel holds it.
''' </summary>
Friend NotInheritable Class ToleranceLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox18
    End Function
End Class
