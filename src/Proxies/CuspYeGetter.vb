''' <summary>
''' Invoke returns the insert's CuspYe, which CuspYeSetter writes.
''' </summary>
Friend NotInheritable Class CuspYeGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.CuspYe
    End Function
End Class
