''' <summary>
''' Invoke stores the value in the insert's CuspMultXi, which CuspMultXiGetter reads back.
''' </summary>
Friend NotInheritable Class CuspMultXiSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.CuspMultXi = value
    End Sub
End Class
