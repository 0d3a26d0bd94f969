Friend NotInheritable Class dpl
    ''' <summary>
    ''' Writes the given Double into DocumentSettings.DesiredUpperThickness, replacing the stored
    ''' value.
    ''' </summary>
    Friend Shared Sub acbe(s As DocumentSettings, value As Double)
        s.DesiredUpperThickness = value
    End Sub
End Class
