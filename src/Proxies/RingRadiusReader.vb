''' <summary>
''' Returns the Last's DiscRadius; RingWidthReader reads DiscWidth from the same Last.
''' </summary>
Friend NotInheritable Class RingRadiusReader
    Friend Shared Function Read(o As Last) As Double
        Return o.DiscRadius
    End Function
End Class
