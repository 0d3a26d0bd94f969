''' <summary>
''' Returns the panel's OptionCheck10 check box for outside callers.
''' </summary>
Friend NotInheritable Class ThirdLayerToggleAccessor
    Friend Shared Function GetToggle(p As BrariRexPanel) As CheckBox
        Return p.OptionCheck10
    End Function
End Class

