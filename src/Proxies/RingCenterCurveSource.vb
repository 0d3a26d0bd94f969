''' <summary>
''' Returns the Insert's RingCenterCurve NURBS curve exactly as it is stored.
''' </summary>
Friend NotInheritable Class RingCenterCurveSource
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.RingCenterCurve
    End Function
End Class
