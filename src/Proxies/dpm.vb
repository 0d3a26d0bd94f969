Friend NotInheritable Class dpm
    ''' <summary>
    ''' Writes the given Double into DocumentSettings.SourceUpperThickness, replacing the stored
    ''' value.
    ''' </summary>
    Friend Shared Sub acbg(s As DocumentSettings, value As Double)
        s.SourceUpperThickness = value
    End Sub
End Class
