''' <summary>
''' Invoke stores the value in the insert's CuspMultZi, which CuspMultZiGetter reads back.
''' </summary>
Friend NotInheritable Class CuspMultZiSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.CuspMultZi = value
    End Sub
End Class
