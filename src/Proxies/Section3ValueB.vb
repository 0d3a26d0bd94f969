''' <summary>
''' Returns the A1CSmCPOuter Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section3ValueB
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A1CSmCPOuter
    End Function
End Class
