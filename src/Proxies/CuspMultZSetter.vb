''' <summary>
''' Invoke stores the value in the insert's CuspMultZ, which CuspMultZGetter reads back.
''' </summary>
Friend NotInheritable Class CuspMultZSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.CuspMultZ = value
    End Sub
End Class
