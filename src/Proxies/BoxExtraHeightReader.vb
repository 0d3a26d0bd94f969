Friend NotInheritable Class BoxExtraHeightReader
    ''' <summary>
    ''' Returns the Last's SpringChannelExtraHeight; BoxHeightReader returns the base channel
    ''' height.
    ''' </summary>
    Friend Shared Function Read(o As Last) As Double
        Return o.SpringChannelExtraHeight
    End Function
End Class
