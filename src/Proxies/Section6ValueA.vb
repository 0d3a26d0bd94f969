Friend NotInheritable Class Section6ValueA
    ''' <summary>
    ''' Returns the Insert's MlCSmCPInner value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MlCSmCPInner
    End Function
End Class
