''' <summary>
''' Returns the NURBS curve held in the HCS property of an Insert, without changing the Insert.
''' </summary>
Friend NotInheritable Class BaseCurveSource
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.HCS
    End Function
End Class
