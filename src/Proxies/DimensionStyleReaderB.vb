''' <summary>
''' Returns the IlIcMult value of a Last as a Double, unchanged.
''' </summary>
Friend NotInheritable Class DimensionStyleReaderB
    Friend Shared Function Read(o As Last) As Double
        Return o.IlIcMult
    End Function
End Class
