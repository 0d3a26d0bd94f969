Friend NotInheritable Class Section6ValueD
    ''' <summary>
    ''' Returns the Insert's MlCSlCPOuter value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MlCSlCPOuter
    End Function
End Class
