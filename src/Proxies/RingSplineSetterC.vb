''' <summary>
''' Stores a NURBS curve in the Insert's RingSplineC, between the B and D fields.
''' </summary>
Friend NotInheritable Class RingSplineSetterC
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.RingSplineC = value
    End Sub
End Class
