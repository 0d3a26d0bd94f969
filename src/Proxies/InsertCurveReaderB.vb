''' <summary>
''' GetCurve and Read both return the insert's SandalBottomEdgeAnterior NurbsCurve, so a caller may
''' use either name and get the same result.
''' </summary>
Friend NotInheritable Class InsertCurveReaderB
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SandalBottomEdgeAnterior
    End Function
    Friend Shared Function Read(ByVal s As Insert) As Rhino.Geometry.NurbsCurve
        Return s.SandalBottomEdgeAnterior
    End Function
End Class
