''' <summary>
''' Returns the Insert's A3CS NURBS curve exactly as it is stored.
''' </summary>
Friend NotInheritable Class RibbonCurveSource
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.A3CS
    End Function
End Class
