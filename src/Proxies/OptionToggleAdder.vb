''' <summary>
''' Adds a named toggle option to a Rhino getter and returns the option index it assigns; opt stays
''' ByRef as RhinoCommon's signature requires.
''' </summary>
Friend NotInheritable Class OptionToggleAdder
    Friend Shared Function Invoke(g As Rhino.Input.Custom.GetBaseClass, name As String, ByRef opt As Rhino.Input.Custom.OptionToggle) As Integer
        Return g.AddOptionToggle(name, opt)
    End Function
End Class
