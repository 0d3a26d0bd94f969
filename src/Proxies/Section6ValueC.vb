Friend NotInheritable Class Section6ValueC
    ''' <summary>
    ''' Returns the Insert's MlCSlCPInner value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MlCSlCPInner
    End Function
End Class
