Imports Rhino

Namespace BrariRex
''' <summary>
''' The plug-in's command gate: a command hands it a script to run in its place. A script that
''' runs ends the command (Check gives 1); an unknown or refused one lets the command go on (0).
''' </summary>
Public Class CommandGate
    Public Function Check(script As String, echo As Boolean) As Integer
        Return If(RhinoApp.RunScript(script, echo), 1, 0)
    End Function
End Class
End Namespace
