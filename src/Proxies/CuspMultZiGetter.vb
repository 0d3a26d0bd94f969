''' <summary>
''' Invoke returns the insert's CuspMultZi, which CuspMultZiSetter writes.
''' </summary>
Friend NotInheritable Class CuspMultZiGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.CuspMultZi
    End Function
End Class
