''' <summary>
''' Returns the EllipseOffset of the given Last as a Double.
''' </summary>
Friend NotInheritable Class ClipOffsetReader
    Friend Shared Function Read(o As Last) As Double
        Return o.EllipseOffset
    End Function
End Class
