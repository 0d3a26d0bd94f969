''' <summary>
''' Returns the A3CSlHeight Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section5BlendD
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A3CSlHeight
    End Function
End Class
