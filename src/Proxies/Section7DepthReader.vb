Friend NotInheritable Class Section7DepthReader
    ''' <summary>
    ''' Returns the Insert's MmCSCenterOffset value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MmCSCenterOffset
    End Function
End Class
