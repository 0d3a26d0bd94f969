''' <summary>
''' wgg prompts for a number between lowerLimit and upperLimit through RhinoGet.GetNumber; value
''' supplies the default and receives the entry, and the Result returned reports success or
''' cancellation.
''' </summary>
Friend NotInheritable Class ParameterPrompt
    Friend Shared Function wgg(prompt As String, acceptNothing As Boolean, ByRef value As Double, lowerLimit As Double, upperLimit As Double) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetNumber(prompt, acceptNothing, value, lowerLimit, upperLimit)
    End Function
End Class
