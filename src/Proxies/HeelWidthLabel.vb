''' <summary>
''' Returns the ValueBox20 TextBox of the given BrariRexPanel for callers to use.
''' </summary>
Friend NotInheritable Class HeelWidthLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox20
    End Function
End Class
