Friend NotInheritable Class BoxHeightReader
    ''' <summary>
    ''' Returns the Last's SpringChannelHeight; BoxExtraHeightReader returns the extra height.
    ''' </summary>
    Friend Shared Function Read(o As Last) As Double
        Return o.SpringChannelHeight
    End Function
End Class
