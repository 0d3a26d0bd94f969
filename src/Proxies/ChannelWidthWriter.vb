''' <summary>
''' Sets the insert's ChannelWidth, the value ChannelWidthReader reads back.
''' </summary>
Friend NotInheritable Class ChannelWidthWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.ChannelWidth = value
    End Sub
End Class
