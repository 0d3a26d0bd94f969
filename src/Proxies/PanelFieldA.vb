''' <summary>
''' Returns ValueBox1 typed as TextBox; PanelValueBox1.Invoke returns it as Control.
''' </summary>
Friend NotInheritable Class PanelFieldA
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox1
    End Function
End Class
