''' <summary>
''' Invoke stores the value in the insert's CuspXi, which CuspXiGetter reads back.
''' </summary>
Friend NotInheritable Class CuspXiSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.CuspXi = value
    End Sub
End Class
