''' <summary>
''' Invoke stores the value in the insert's CuspZ, which CuspZGetter reads back.
''' </summary>
Friend NotInheritable Class CuspZSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.CuspZ = value
    End Sub
End Class
