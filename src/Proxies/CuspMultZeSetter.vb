''' <summary>
''' Invoke stores the value in the insert's CuspMultZe, which CuspMultZeGetter reads back.
''' </summary>
Friend NotInheritable Class CuspMultZeSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.CuspMultZe = value
    End Sub
End Class
