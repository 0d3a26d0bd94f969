''' <summary>
''' Returns the insert's TrimToeSpline curve, which TrimToeSplineSetter writes.
''' </summary>
Friend NotInheritable Class TrimToeSplineGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.TrimToeSpline
    End Function
End Class
