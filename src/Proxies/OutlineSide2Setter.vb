''' <summary>
''' Sets DCAlpxy2, the second of the DCAlpxy curves written by Side1 to Side3.
''' </summary>
Friend NotInheritable Class OutlineSide2Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCAlpxy2 = value
    End Sub
End Class
