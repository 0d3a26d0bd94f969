''' <summary>
''' GetToggle returns the panel's OptionCheck8 check box to callers.
''' </summary>
Friend NotInheritable Class FirstLayerToggleAccessor
    Friend Shared Function GetToggle(p As BrariRexPanel) As CheckBox
        Return p.OptionCheck8
    End Function
End Class

