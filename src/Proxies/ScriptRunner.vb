''' <summary>
''' Runs a Rhino command script without echoing it and returns Rhino's success flag.
''' </summary>
Friend NotInheritable Class ScriptRunner
    Friend Shared Function Run(script As String) As Boolean
        Return Rhino.RhinoApp.RunScript(script, False)
    End Function
End Class
