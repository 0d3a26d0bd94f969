''' <summary>
''' Returns the A1CSlCPOuter Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section3ValueD
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A1CSlCPOuter
    End Function
End Class
