''' <summary>
''' Returns ValueBox3 typed as TextBox; PanelValueBox3.Invoke returns it as Control.
''' </summary>
Friend NotInheritable Class PanelFieldC
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox3
    End Function
End Class
