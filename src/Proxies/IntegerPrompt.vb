Friend NotInheritable Class IntegerPrompt
    ''' <summary>
    ''' Prompts through RhinoGet.GetInteger within lowerLimit and upperLimit. The chosen number
    ''' comes back through ByRef outputNumber, and the status comes back as the Result.
    ''' </summary>
    Friend Shared Function GetInteger(prompt As String, acceptNothing As Boolean, ByRef outputNumber As Integer, lowerLimit As Integer, upperLimit As Integer) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetInteger(prompt, acceptNothing, outputNumber, lowerLimit, upperLimit)
    End Function
End Class
