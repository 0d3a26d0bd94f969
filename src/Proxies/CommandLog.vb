''' <summary>
''' Prints message as a format string with source filling {0}, as in Write("Built {0}", n).
''' </summary>
Friend NotInheritable Class CommandLog
    Friend Shared Sub Write(ByVal message As String, ByVal source As Object)
        Rhino.RhinoApp.WriteLine(message, source)
    End Sub
End Class
