''' <summary>
''' Returns ValueBox11 typed as TextBox; PanelValueBox11.Invoke returns it as Control.
''' </summary>
Friend NotInheritable Class PanelFieldK
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox11
    End Function
End Class
