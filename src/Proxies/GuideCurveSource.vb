''' <summary>
''' Two numbered sources each return a groove edge curve of an Insert: source 1 reads the medial
''' groove and source 2 the lateral groove.
''' </summary>
Friend NotInheritable Class GuideCurveSource1
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SandalBottomEdgeMedialGroove1
    End Function
End Class
Friend NotInheritable Class GuideCurveSource2
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SandalBottomEdgeLateralGroove1
    End Function
End Class
