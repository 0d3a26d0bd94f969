''' <summary>
''' Returns the EllipseHeight of the given Last as a Double.
''' </summary>
Friend NotInheritable Class ClipHeightReader
    Friend Shared Function Read(o As Last) As Double
        Return o.EllipseHeight
    End Function
End Class
