Friend NotInheritable Class BoxMarginReader
    ''' <summary>
    ''' Returns the Last's SpringChannelExtraLengthPerSide, the extra applied on each side.
    ''' </summary>
    Friend Shared Function Read(o As Last) As Double
        Return o.SpringChannelExtraLengthPerSide
    End Function
End Class
