''' <summary>
''' Invoke stores the value in the insert's CuspMultX, which CuspMultXGetter reads back.
''' </summary>
Friend NotInheritable Class CuspMultXSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.CuspMultX = value
    End Sub
End Class
