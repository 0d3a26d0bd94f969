Friend NotInheritable Class Section6ValueB
    ''' <summary>
    ''' Returns the Insert's MlCSmCPOuter value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MlCSmCPOuter
    End Function
End Class
