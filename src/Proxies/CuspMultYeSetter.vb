''' <summary>
''' Invoke stores the value in the insert's CuspMultYe, which CuspMultYeGetter reads back.
''' </summary>
Friend NotInheritable Class CuspMultYeSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.CuspMultYe = value
    End Sub
End Class
