''' <summary>
''' Returns the settings' ForceForPullingToFoot; OffsetFactorWriter assigns the same value.
''' </summary>
Friend NotInheritable Class OffsetFactorSetting
    Friend Shared Function Invoke(s As DocumentSettings) As Double
        Return s.ForceForPullingToFoot
    End Function
End Class
