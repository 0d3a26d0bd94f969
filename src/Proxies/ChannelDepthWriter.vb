''' <summary>
''' Sets the insert's ChannelDepth, the value ChannelDepthReader reads back.
''' </summary>
Friend NotInheritable Class ChannelDepthWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.ChannelDepth = value
    End Sub
End Class
