''' <summary>
''' Returns the ValueBox5 TextBox of the given BrariRexPanel for callers to use.
''' </summary>
Friend NotInheritable Class HeightLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox5
    End Function
End Class
