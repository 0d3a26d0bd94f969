' Stand-in for the CAD host's API (RhinoCommon), namespaces Rhino and Rhino.Runtime: the host's version and
' platform, and text in a plug-in's settings.
Namespace Rhino

    Public Partial Class RhinoApp
        ''' <summary>The major version of the host this stand-in answers for.</summary>
        Public Shared ReadOnly Property ExeVersion As Integer
            Get
                Return 8
            End Get
        End Property
    End Class

    Public Partial Class PersistentSettings
        Public Function GetString(key As String, defaultValue As String) As String
            Return GetValue(key, defaultValue)
        End Function

        Public Sub SetString(key As String, value As String)
            _values(key) = value
        End Sub
    End Class

End Namespace

Namespace Rhino.Runtime

    Public Partial Class HostUtils
        Public Shared ReadOnly Property RunningOnOSX As Boolean
            Get
                Return Environment.OSVersion.Platform = PlatformID.MacOSX
            End Get
        End Property
    End Class

End Namespace
