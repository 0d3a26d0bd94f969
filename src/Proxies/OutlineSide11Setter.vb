''' <summary>
''' Sets DCTlxy2, the second of the DCTlxy curves written by Side10 to Side12.
''' </summary>
Friend NotInheritable Class OutlineSide11Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCTlxy2 = value
    End Sub
End Class
