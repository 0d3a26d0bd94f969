''' <summary>
''' Returns the EllipseLength of the given Last as a Double.
''' </summary>
Friend NotInheritable Class ClipLengthReader
    Friend Shared Function Read(o As Last) As Double
        Return o.EllipseLength
    End Function
End Class
