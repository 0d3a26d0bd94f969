''' <summary>
''' Invoke stores the value in the insert's CuspZe, which CuspZeGetter reads back.
''' </summary>
Friend NotInheritable Class CuspZeSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.CuspZe = value
    End Sub
End Class
