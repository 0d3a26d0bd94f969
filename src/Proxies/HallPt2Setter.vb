''' <summary>
''' Stores a NurbsCurve into HallPt2, the property that HallPt2Getter reads back.
''' </summary>
Friend NotInheritable Class HallPt2Setter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.HallPt2 = value
    End Sub
End Class
