Friend NotInheritable Class Section7ValueC
    ''' <summary>
    ''' Returns the Insert's MmCSlCPInner value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MmCSlCPInner
    End Function
End Class
