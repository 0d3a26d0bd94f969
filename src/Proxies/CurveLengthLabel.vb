Friend NotInheritable Class CurveLengthLabel
    ''' <summary>
    ''' Hands back the ValueBox10 text box control of the panel.
    ''' </summary>
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox10
    End Function
End Class
