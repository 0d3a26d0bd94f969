''' <summary>
''' Returns the insert's SandalBottomEdgeAnterior curve, typed as a NurbsCurve.
''' </summary>
Friend NotInheritable Class CenterCurveReader
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SandalBottomEdgeAnterior
    End Function
End Class
