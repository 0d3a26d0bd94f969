''' <summary>
''' Returns ValueBox4 typed as TextBox; PanelValueBox4.Invoke returns it as Control.
''' </summary>
Friend NotInheritable Class PanelFieldD
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox4
    End Function
End Class
