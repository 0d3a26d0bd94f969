''' <summary>
''' Invoke returns the settings' Amount, the property that DepthSettingWriter sets.
''' </summary>
Friend NotInheritable Class DepthSetting
    Friend Shared Function Invoke(s As DocumentSettings) As Double
        Return s.Amount
    End Function
End Class
