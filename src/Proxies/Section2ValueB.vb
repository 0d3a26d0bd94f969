''' <summary>
''' Returns the HCSmCPOuter Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section2ValueB
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HCSmCPOuter
    End Function
End Class
