''' <summary>
''' Invoke stores the value in the insert's CuspYe, which CuspYeGetter reads back.
''' </summary>
Friend NotInheritable Class CuspYeSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.CuspYe = value
    End Sub
End Class
