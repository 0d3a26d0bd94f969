''' <summary>
''' Sets DCTlxy1, the first of the DCTlxy curves written by Side10 to Side12.
''' </summary>
Friend NotInheritable Class OutlineSide10Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCTlxy1 = value
    End Sub
End Class
