''' <summary>
''' Returns the MetalSpring value of the given Last as a Double.
''' </summary>
Friend NotInheritable Class ClipModeReader
    Friend Shared Function Read(o As Last) As Double
        Return o.MetalSpring
    End Function
End Class
