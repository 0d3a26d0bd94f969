''' <summary>
''' Hands callers the OptionCheck9 CheckBox of a BrariRexPanel.
''' </summary>
Friend NotInheritable Class SecondLayerToggleAccessor
    Friend Shared Function GetToggle(p As BrariRexPanel) As CheckBox
        Return p.OptionCheck9
    End Function
End Class

