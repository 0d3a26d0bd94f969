''' <summary>
''' Each of the three subs prints message as one line through RhinoApp.WriteLine. Unlike CommandLog,
''' it does no {0} substitution.
''' </summary>
Friend NotInheritable Class ConsoleOutput
    Friend Shared Sub WriteLine(message As String)
        Rhino.RhinoApp.WriteLine(message)
    End Sub
    Friend Shared Sub uyb(message As String)
        Rhino.RhinoApp.WriteLine(message)
    End Sub
    Friend Shared Sub Write(message As String)
        Rhino.RhinoApp.WriteLine(message)
    End Sub
End Class
