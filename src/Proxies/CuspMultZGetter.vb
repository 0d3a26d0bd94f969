''' <summary>
''' Invoke returns the insert's CuspMultZ, which CuspMultZSetter writes.
''' </summary>
Friend NotInheritable Class CuspMultZGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.CuspMultZ
    End Function
End Class
