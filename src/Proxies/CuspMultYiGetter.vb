''' <summary>
''' Invoke returns the insert's CuspMultYi, which CuspMultYiSetter writes.
''' </summary>
Friend NotInheritable Class CuspMultYiGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.CuspMultYi
    End Function
End Class
