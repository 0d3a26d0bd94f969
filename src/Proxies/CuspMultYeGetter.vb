''' <summary>
''' Invoke returns the insert's CuspMultYe, which CuspMultYeSetter writes.
''' </summary>
Friend NotInheritable Class CuspMultYeGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.CuspMultYe
    End Function
End Class
