''' <summary>
''' Stores a NURBS curve in the Insert's RingSplineD field.
''' </summary>
Friend NotInheritable Class RingSplineSetterD
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.RingSplineD = value
    End Sub
End Class
