''' <summary>
''' Invoke stores the value in the insert's CuspMultXe, which CuspMultXeGetter reads back.
''' </summary>
Friend NotInheritable Class CuspMultXeSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.CuspMultXe = value
    End Sub
End Class
