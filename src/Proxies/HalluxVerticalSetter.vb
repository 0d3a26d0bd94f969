''' <summary>
''' Stores a NurbsCurve into HalluxVertical, the property that HalluxVerticalGetter reads back.
''' </summary>
Friend NotInheritable Class HalluxVerticalSetter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.HalluxVertical = value
    End Sub
End Class
