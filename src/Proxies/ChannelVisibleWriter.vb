''' <summary>
''' Sets the insert's ChannelVisible flag, the one ChannelVisibleReader returns.
''' </summary>
Friend NotInheritable Class ChannelVisibleWriter
    Friend Shared Sub Write(o As Insert, value As Boolean)
        o.ChannelVisible = value
    End Sub
End Class
