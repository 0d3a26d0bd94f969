''' <summary>
''' Invoke stores the value in the insert's CuspX, which CuspXGetter reads back.
''' </summary>
Friend NotInheritable Class CuspXSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.CuspX = value
    End Sub
End Class
