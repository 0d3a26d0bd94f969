''' <summary>
''' Exposes the panel's OptionCheck11 check box through four functions, GetControl, GetPanel,
''' GetToggle and twh, which all return that same CheckBox, so a caller can use any one of them with
''' the same effect.
''' </summary>
Friend NotInheritable Class PanelReader
    Friend Shared Function GetControlPanel(p As BrariRexPanel) As CheckBox
        Return p.OptionCheck11
    End Function
    Friend Shared Function GetPanel(p As BrariRexPanel) As CheckBox
        Return p.OptionCheck11
    End Function
    Friend Shared Function GetToggle(p As BrariRexPanel) As CheckBox
        Return p.OptionCheck11
    End Function
    Friend Shared Function twh(p As BrariRexPanel) As CheckBox
        Return p.OptionCheck11
    End Function
End Class

