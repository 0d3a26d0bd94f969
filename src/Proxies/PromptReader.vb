''' <summary>
''' Asks the user a yes/no question on the command line through RhinoGet.GetBool; GetBool, GetToggle
''' and vrk are identical. value goes in as the current choice and comes back ByRef with the answer,
''' while offPrompt and onPrompt label the two options. The returned Result tells whether the user
''' answered or cancelled, so check it before reading value.
''' </summary>
Friend NotInheritable Class PromptReader
    Friend Shared Function GetBool(prompt As String, acceptNothing As Boolean, offPrompt As String, onPrompt As String, ByRef value As Boolean) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetBool(prompt, acceptNothing, offPrompt, onPrompt, value)
    End Function
    Friend Shared Function GetToggle(prompt As String, acceptNothing As Boolean, offPrompt As String, onPrompt As String, ByRef value As Boolean) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetBool(prompt, acceptNothing, offPrompt, onPrompt, value)
    End Function
    Friend Shared Function vrk(prompt As String, acceptNothing As Boolean, offPrompt As String, onPrompt As String, ByRef value As Boolean) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetBool(prompt, acceptNothing, offPrompt, onPrompt, value)
    End Function
End Class
