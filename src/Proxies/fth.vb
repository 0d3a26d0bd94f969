Friend NotInheritable Class fth
    ''' <summary>
    ''' Returns Insert.MmCSlAngle, the value that fqx writes.
    ''' </summary>
    Friend Shared Function agiu(o As Insert) As Double
        Return o.MmCSlAngle
    End Function
End Class
