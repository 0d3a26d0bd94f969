''' <summary>
''' Does the same read as ToggleReader: a toggle option's current Boolean state.
''' </summary>
Friend NotInheritable Class ToggleValueReader
    Friend Shared Function Invoke(opt As Rhino.Input.Custom.OptionToggle) As Boolean
        Return opt.CurrentValue
    End Function
End Class
