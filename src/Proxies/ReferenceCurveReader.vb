''' <summary>
''' Returns SandalBottomEdgeMedialGroove1 from an Insert, not from a Last, typed as a NurbsCurve.
''' </summary>
Friend NotInheritable Class ReferenceCurveReader
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SandalBottomEdgeMedialGroove1
    End Function
End Class
