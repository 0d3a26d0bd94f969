''' <summary>
''' Returns the Last's DiscWidth; RingRadiusReader reads DiscRadius from the same Last.
''' </summary>
Friend NotInheritable Class RingWidthReader
    Friend Shared Function Read(o As Last) As Double
        Return o.DiscWidth
    End Function
End Class
