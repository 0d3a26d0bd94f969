''' <summary>
''' Returns the settings' OffsetForPullingToFoot; OffsetDistanceWriter assigns the same value.
''' </summary>
Friend NotInheritable Class OffsetDistanceSetting
    Friend Shared Function Invoke(s As DocumentSettings) As Double
        Return s.OffsetForPullingToFoot
    End Function
End Class
