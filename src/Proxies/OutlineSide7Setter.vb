''' <summary>
''' Sets DCTmxy1, the first of the DCTmxy curves written by Side7 to Side9.
''' </summary>
Friend NotInheritable Class OutlineSide7Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCTmxy1 = value
    End Sub
End Class
