''' <summary>
''' Invoke stores the value in the insert's CuspYi, which CuspYiGetter reads back.
''' </summary>
Friend NotInheritable Class CuspYiSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.CuspYi = value
    End Sub
End Class
