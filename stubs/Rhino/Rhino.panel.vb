' Stand-in for the CAD host's API (RhinoCommon), namespace Rhino: reading a text setting without a default.
Namespace Rhino

    Public Partial Class PersistentSettings
        ''' <summary>Like the host, a key that was never set throws KeyNotFoundException.</summary>
        Public Function GetString(key As String) As String
            Return DirectCast(_values(key), String)
        End Function
    End Class

End Namespace
