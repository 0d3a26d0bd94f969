Friend NotInheritable Class Section7ValueB
    ''' <summary>
    ''' Returns the Insert's MmCSmCPOuter value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MmCSmCPOuter
    End Function
End Class
