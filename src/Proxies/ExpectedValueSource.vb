''' <summary>
''' Returns the version of the running Rhino executable, formatted by Version.ToString.
''' </summary>
Friend NotInheritable Class ExpectedValueSource
    Friend Shared Function GetValue() As String
        Return Rhino.RhinoApp.ExeVersion.ToString()
    End Function
End Class
