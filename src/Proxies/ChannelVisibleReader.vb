''' <summary>
''' Returns the insert's ChannelVisible flag, which ChannelVisibleWriter sets.
''' </summary>
Friend NotInheritable Class ChannelVisibleReader
    Friend Shared Function Read(o As Insert) As Boolean
        Return o.ChannelVisible
    End Function
End Class
