''' <summary>
''' Invoke returns the insert's CuspMultXe, which CuspMultXeSetter writes.
''' </summary>
Friend NotInheritable Class CuspMultXeGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.CuspMultXe
    End Function
End Class
