''' <summary>
''' IsEnabled returns the ScannerGlassRaised value of the given DocumentSettings object unchanged.
''' </summary>
Friend NotInheritable Class AlignmentOptions
    Friend Shared Function IsEnabled(s As DocumentSettings) As Boolean
        Return s.ScannerGlassRaised
    End Function
End Class
