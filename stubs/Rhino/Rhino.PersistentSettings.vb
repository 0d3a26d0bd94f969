' Stand-in for the CAD host's API (RhinoCommon), namespace Rhino: the numbers and colours in a
' plug-in's settings that the fit commands (Commands.vb) read and write.
Namespace Rhino

    Public Partial Class PersistentSettings
        Public Function GetDouble(key As String, defaultValue As Double) As Double
            Return GetValue(key, defaultValue)
        End Function

        Public Sub SetDouble(key As String, value As Double)
            _values(key) = value
        End Sub

        Public Function GetInteger(key As String, defaultValue As Integer) As Integer
            Return GetValue(key, defaultValue)
        End Function

        Public Function GetColor(key As String, defaultValue As System.Drawing.Color) As System.Drawing.Color
            Return GetValue(key, defaultValue)
        End Function
    End Class

End Namespace
