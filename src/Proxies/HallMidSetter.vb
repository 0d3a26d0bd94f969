''' <summary>
''' Stores a NurbsCurve into HallMid, the property that HallMidGetter reads back.
''' </summary>
Friend NotInheritable Class HallMidSetter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.HallMid = value
    End Sub
End Class
