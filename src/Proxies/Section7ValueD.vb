Friend NotInheritable Class Section7ValueD
    ''' <summary>
    ''' Returns the Insert's MmCSlCPOuter value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MmCSlCPOuter
    End Function
End Class
