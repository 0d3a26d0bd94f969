''' <summary>
''' Invoke returns the insert's CuspMultX, which CuspMultXSetter writes.
''' </summary>
Friend NotInheritable Class CuspMultXGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.CuspMultX
    End Function
End Class
