Friend NotInheritable Class Section7ValueA
    ''' <summary>
    ''' Returns the Insert's MmCSmCPInner value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MmCSmCPInner
    End Function
End Class
