''' <summary>
''' Returns ValueBox14 typed as TextBox; PanelValueBox14.Invoke returns it as Control.
''' </summary>
Friend NotInheritable Class PanelFieldN
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox14
    End Function
End Class
