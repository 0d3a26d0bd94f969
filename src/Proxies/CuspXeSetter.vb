''' <summary>
''' Invoke stores the value in the insert's CuspXe, which CuspXeGetter reads back.
''' </summary>
Friend NotInheritable Class CuspXeSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.CuspXe = value
    End Sub
End Class
