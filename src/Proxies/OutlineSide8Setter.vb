''' <summary>
''' Sets DCTmxy2, the second of the DCTmxy curves written by Side7 to Side9.
''' </summary>
Friend NotInheritable Class OutlineSide8Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCTmxy2 = value
    End Sub
End Class
