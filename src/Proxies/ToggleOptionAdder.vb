''' <summary>
''' Adds a named on/off toggle to a Rhino option prompt and returns the option index it is given.
''' </summary>
Friend NotInheritable Class ToggleOptionAdder
    Friend Shared Function Add(g As Rhino.Input.Custom.GetOption, name As String, ByRef opt As Rhino.Input.Custom.OptionToggle) As Integer
        Return g.AddOptionToggle(name, opt)
    End Function
End Class
