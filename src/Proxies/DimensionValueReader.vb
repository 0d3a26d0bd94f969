''' <summary>
''' Returns the LengthMult value of a Last as a Double, unchanged.
''' </summary>
Friend NotInheritable Class DimensionValueReader
    Friend Shared Function Read(o As Last) As Double
        Return o.LengthMult
    End Function
End Class
