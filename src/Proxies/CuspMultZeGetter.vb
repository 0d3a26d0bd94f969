''' <summary>
''' Invoke returns the insert's CuspMultZe, which CuspMultZeSetter writes.
''' </summary>
Friend NotInheritable Class CuspMultZeGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.CuspMultZe
    End Function
End Class
