''' <summary>
''' Returns the A2CSlCPOuter Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section4ValueD
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A2CSlCPOuter
    End Function
End Class
