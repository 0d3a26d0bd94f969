''' <summary>
''' Returns the Insert's TCS NURBS curve field without changing it.
''' </summary>
Friend NotInheritable Class MirroredRibbonCurveSource
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.TCS
    End Function
End Class
