''' <summary>
''' Sets the settings' MorphComponent flag, which ChannelResolutionReader returns.
''' </summary>
Friend NotInheritable Class ChannelResolutionWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Boolean)
        s.MorphComponent = value
    End Sub
End Class
