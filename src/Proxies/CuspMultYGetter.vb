''' <summary>
''' Invoke returns the insert's CuspMultY, which CuspMultYSetter writes.
''' </summary>
Friend NotInheritable Class CuspMultYGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.CuspMultY
    End Function
End Class
