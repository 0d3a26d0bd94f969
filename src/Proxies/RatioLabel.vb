''' <summary>
''' Returns the panel's ValueBox8 TextBox, giving outside code access to that control.
''' </summary>
Friend NotInheritable Class RatioLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox8
    End Function
End Class
