''' <summary>
''' Returns the insert's ChannelWidth; ChannelWidthWriter sets the same property.
''' </summary>
Friend NotInheritable Class ChannelWidthReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.ChannelWidth
    End Function
End Class
