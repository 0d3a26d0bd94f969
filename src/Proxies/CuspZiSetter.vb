''' <summary>
''' Invoke stores the value in the insert's CuspZi, which CuspZiGetter reads back.
''' </summary>
Friend NotInheritable Class CuspZiSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.CuspZi = value
    End Sub
End Class
