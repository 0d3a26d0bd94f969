''' <summary>
''' Prompts for a string on the Rhino command line through RhinoGet.GetString, and all four methods
''' share that one body. The entered text comes back through the ByRef value. The returned Result
''' tells the caller whether input succeeded or was cancelled, and acceptNothing lets an empty reply
''' through.
''' </summary>
Friend NotInheritable Class TextInput
    Friend Shared Function Read(prompt As String, acceptNothing As Boolean, ByRef value As String) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetString(prompt, acceptNothing, value)
    End Function
    Friend Shared Function GetText(prompt As String, acceptNothing As Boolean, ByRef value As String) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetString(prompt, acceptNothing, value)
    End Function
    Friend Shared Function tow(prompt As String, acceptNothing As Boolean, ByRef value As String) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetString(prompt, acceptNothing, value)
    End Function
    Friend Shared Function GetString(prompt As String, acceptNothing As Boolean, ByRef value As String) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetString(prompt, acceptNothing, value)
    End Function
End Class
