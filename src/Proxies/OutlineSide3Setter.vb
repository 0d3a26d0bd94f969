''' <summary>
''' Sets DCAlpxy3, the last of the DCAlpxy curves written by Side1 to Side3.
''' </summary>
Friend NotInheritable Class OutlineSide3Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCAlpxy3 = value
    End Sub
End Class
