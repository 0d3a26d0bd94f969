''' <summary>
''' Sets DCTlxy3, the last of the DCTlxy curves written by Side10 to Side12.
''' </summary>
Friend NotInheritable Class OutlineSide12Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCTlxy3 = value
    End Sub
End Class
