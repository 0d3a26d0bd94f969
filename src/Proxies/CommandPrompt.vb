''' <summary>
''' Runs Rhino command-line script text and asks the user for a point. In CommandPrompt2, each of
''' the eight functions hands script and echo to RhinoApp.RunScript unchanged, so the name picked
''' changes nothing. echo decides whether the script appears in the command history, and the Boolean
''' returned is RunScript's result. CommandPrompt asks the user for a single point.
''' </summary>
Friend NotInheritable Class CommandPrompt2
    Friend Shared Function Invoke(script As String, echo As Boolean) As Boolean
        Return Rhino.RhinoApp.RunScript(script, echo)
    End Function
    Friend Shared Function Run(script As String, echo As Boolean) As Boolean
        Return Rhino.RhinoApp.RunScript(script, echo)
    End Function
    Friend Shared Function RunScript(script As String, echo As Boolean) As Boolean
        Return Rhino.RhinoApp.RunScript(script, echo)
    End Function
    Friend Shared Function SetPrompt(script As String, echo As Boolean) As Boolean
        Return Rhino.RhinoApp.RunScript(script, echo)
    End Function
    Friend Shared Function Show(script As String, echo As Boolean) As Boolean
        Return Rhino.RhinoApp.RunScript(script, echo)
    End Function
    Friend Shared Function Write(script As String, echo As Boolean) As Boolean
        Return Rhino.RhinoApp.RunScript(script, echo)
    End Function
    Friend Shared Function WriteMessage(script As String, echo As Boolean) As Boolean
        Return Rhino.RhinoApp.RunScript(script, echo)
    End Function
    Friend Shared Function tny(script As String, echo As Boolean) As Boolean
        Return Rhino.RhinoApp.RunScript(script, echo)
    End Function
End Class

''' <summary>
''' GetPoint forwards to RhinoGet.GetPoint. The picked point comes back through point, and the
''' Result tells whether the user picked a point, cancelled or entered nothing.
''' </summary>
Friend NotInheritable Class CommandPrompt
    Friend Shared Function GetPoint(prompt As String, acceptNothing As Boolean, ByRef point As Rhino.Geometry.Point3d) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetPoint(prompt, acceptNothing, point)
    End Function
End Class
