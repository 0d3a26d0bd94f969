''' <summary>
''' Returns the insert's ChannelDepth; ChannelDepthWriter sets the same property.
''' </summary>
Friend NotInheritable Class ChannelDepthReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.ChannelDepth
    End Function
End Class
