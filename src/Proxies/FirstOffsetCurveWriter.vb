''' <summary>
''' Stores a curve into SandalBottomEdgeMedialGroove2, the property FirstOffsetCurveReader returns.
''' </summary>
Friend NotInheritable Class FirstOffsetCurveWriter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.SandalBottomEdgeMedialGroove2 = value
    End Sub
End Class
