''' <summary>
''' Returns the panel's ValueBox1 TextBox, as RatioLabel does for ValueBox8.
''' </summary>
Friend NotInheritable Class RealBodyLabel
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox1
    End Function
End Class
