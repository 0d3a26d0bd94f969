''' <summary>
''' Stores the value in the settings' OffsetForPullingToFoot, which OffsetDistanceSetting reads
''' back.
''' </summary>
Friend NotInheritable Class OffsetDistanceWriter
    Friend Shared Sub Invoke(s As DocumentSettings, value As Double)
        s.OffsetForPullingToFoot = value
    End Sub
End Class
