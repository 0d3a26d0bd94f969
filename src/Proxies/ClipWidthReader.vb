''' <summary>
''' Returns the SpringHoleDiameter of the given Last as a Double.
''' </summary>
Friend NotInheritable Class ClipWidthReader
    Friend Shared Function Read(o As Last) As Double
        Return o.SpringHoleDiameter
    End Function
End Class
