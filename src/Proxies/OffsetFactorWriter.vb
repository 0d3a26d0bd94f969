''' <summary>
''' Stores the value in the settings' ForceForPullingToFoot, which OffsetFactorSetting reads back.
''' </summary>
Friend NotInheritable Class OffsetFactorWriter
    Friend Shared Sub Invoke(s As DocumentSettings, value As Double)
        s.ForceForPullingToFoot = value
    End Sub
End Class
