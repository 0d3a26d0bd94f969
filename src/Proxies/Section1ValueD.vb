''' <summary>
''' Returns the HContactCSlCPOuter Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section1ValueD
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HContactCSlCPOuter
    End Function
End Class
