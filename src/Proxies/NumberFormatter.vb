''' <summary>
''' All four methods call Double.ToString() with the current culture and the general format, so the
''' text depends on the machine's settings. For example, 2.5 gives "2.5" under an English culture
''' and "2,5" under a comma-decimal culture.
''' </summary>
Friend NotInheritable Class NumberFormatter
    Friend Shared Function Format(ByVal value As Double) As String
        Return value.ToString()
    End Function
    Friend Shared Function FormatValue(ByVal value As Double) As String
        Return value.ToString()
    End Function
    Friend Shared Function Invoke(ByVal value As Double) As String
        Return value.ToString()
    End Function
    Friend Shared Function ToText(ByVal value As Double) As String
        Return value.ToString()
    End Function
End Class
