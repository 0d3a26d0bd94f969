''' <summary>
''' Invoke returns the insert's CuspXe, which CuspXeSetter writes.
''' </summary>
Friend NotInheritable Class CuspXeGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.CuspXe
    End Function
End Class
