Friend NotInheritable Class InsertCurveReader
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SandalTopEdge
    End Function
End Class
