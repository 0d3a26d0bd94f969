Friend NotInheritable Class OffsetReader
    Friend Shared Function Read(o As Last) As Double
        Return o.SockThickness
    End Function
End Class
