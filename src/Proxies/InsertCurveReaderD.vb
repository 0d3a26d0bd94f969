''' <summary>
''' Read and GetCurve both return SandalBottomEdgeLateralGroove2 as a NurbsCurve, the Groove2
''' counterpart of the Groove1 curve that InsertCurveReaderC returns.
''' </summary>
Friend NotInheritable Class InsertCurveReaderD
    Friend Shared Function Read(ByVal s As Insert) As Rhino.Geometry.NurbsCurve
        Return s.SandalBottomEdgeLateralGroove2
    End Function
    Friend Shared Function GetCurve(ByVal s As Insert) As Rhino.Geometry.NurbsCurve
        Return s.SandalBottomEdgeLateralGroove2
    End Function
End Class
