''' <summary>
''' Returns the HCSlCPOuter Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section2ValueD
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HCSlCPOuter
    End Function
End Class
