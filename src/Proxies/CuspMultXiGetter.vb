''' <summary>
''' Invoke returns the insert's CuspMultXi, which CuspMultXiSetter writes.
''' </summary>
Friend NotInheritable Class CuspMultXiGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.CuspMultXi
    End Function
End Class
