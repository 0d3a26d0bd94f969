''' <summary>
''' Returns the A2CSlHeight Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section4BlendD
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A2CSlHeight
    End Function
End Class
