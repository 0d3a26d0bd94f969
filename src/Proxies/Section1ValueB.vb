''' <summary>
''' Returns the HContactCSmCPOuter Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section1ValueB
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HContactCSmCPOuter
    End Function
End Class
