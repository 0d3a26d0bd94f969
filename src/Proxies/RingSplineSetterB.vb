''' <summary>
''' Stores a NURBS curve in RingSplineB; the C and D setters fill the sibling fields.
''' </summary>
Friend NotInheritable Class RingSplineSetterB
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.RingSplineB = value
    End Sub
End Class
