''' <summary>
''' Read and GetOffset both return the Last's SockThickness, unchanged, so either one can stand for
''' the other.
''' </summary>
Friend NotInheritable Class OffsetReader
    Friend Shared Function Read(o As Last) As Double
        Return o.SockThickness
    End Function
    Friend Shared Function GetOffset(o As Last) As Double
        Return o.SockThickness
    End Function
End Class
