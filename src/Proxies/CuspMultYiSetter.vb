''' <summary>
''' Invoke stores the value in the insert's CuspMultYi, which CuspMultYiGetter reads back.
''' </summary>
Friend NotInheritable Class CuspMultYiSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.CuspMultYi = value
    End Sub
End Class
