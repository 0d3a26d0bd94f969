''' <summary>
''' Returns the settings' MorphComponent flag; ChannelResolutionWriter sets the same flag.
''' </summary>
Friend NotInheritable Class ChannelResolutionReader
    Friend Shared Function Read(s As DocumentSettings) As Boolean
        Return s.MorphComponent
    End Function
End Class
