''' <summary>
''' Invoke stores the value in the insert's CuspMultY, which CuspMultYGetter reads back.
''' </summary>
Friend NotInheritable Class CuspMultYSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.CuspMultY = value
    End Sub
End Class
