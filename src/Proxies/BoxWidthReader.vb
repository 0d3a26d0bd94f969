Friend NotInheritable Class BoxWidthReader
    ''' <summary>
    ''' Returns the Last's SpringChannelWidth; BoxHeightReader gives the matching height.
    ''' </summary>
    Friend Shared Function Read(o As Last) As Double
        Return o.SpringChannelWidth
    End Function
End Class
