''' <summary>
''' Returns a Rhino toggle option's current on/off state, as chosen at the prompt.
''' </summary>
Friend NotInheritable Class ToggleReader
    Friend Shared Function GetCurrentValue(opt As Rhino.Input.Custom.OptionToggle) As Boolean
        Return opt.CurrentValue
    End Function
End Class
