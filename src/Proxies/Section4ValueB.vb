''' <summary>
''' Returns the A2CSmCPOuter Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section4ValueB
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A2CSmCPOuter
    End Function
End Class
