''' <summary>
''' Invoke stores the value in the insert's CuspY, which CuspYGetter reads back.
''' </summary>
Friend NotInheritable Class CuspYSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.CuspY = value
    End Sub
End Class
