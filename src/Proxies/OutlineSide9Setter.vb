''' <summary>
''' Sets DCTmxy3, the last of the DCTmxy curves written by Side7 to Side9.
''' </summary>
Friend NotInheritable Class OutlineSide9Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCTmxy3 = value
    End Sub
End Class
