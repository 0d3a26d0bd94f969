Friend NotInheritable Class ftk
    ''' <summary>
    ''' Returns the Insert object's MmCSCenterOffset value as a Double, with no conversion.
    ''' </summary>
    Friend Shared Function agja(o As Insert) As Double
        Return o.MmCSCenterOffset
    End Function
End Class
