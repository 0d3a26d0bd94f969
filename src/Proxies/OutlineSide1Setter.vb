''' <summary>
''' Sets DCAlpxy1, the first of the DCAlpxy curves written by Side1 to Side3.
''' </summary>
Friend NotInheritable Class OutlineSide1Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCAlpxy1 = value
    End Sub
End Class
