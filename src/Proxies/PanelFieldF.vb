''' <summary>
''' Returns ValueBox6 typed as TextBox; PanelValueBox6.Invoke returns it as Control.
''' </summary>
Friend NotInheritable Class PanelFieldF
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox6
    End Function
End Class
