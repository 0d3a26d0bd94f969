''' <summary>
''' Returns ValueBox12 typed as TextBox; PanelValueBox12.Invoke returns it as Control.
''' </summary>
Friend NotInheritable Class PanelFieldL
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox12
    End Function
End Class
