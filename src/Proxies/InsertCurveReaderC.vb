''' <summary>
''' GetCurve and Read both return the insert's SandalBottomEdgeLateralGroove1 NurbsCurve, so
''' switching a caller from one to the other changes nothing.
''' </summary>
Friend NotInheritable Class InsertCurveReaderC
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SandalBottomEdgeLateralGroove1
    End Function
    Friend Shared Function Read(ByVal s As Insert) As Rhino.Geometry.NurbsCurve
        Return s.SandalBottomEdgeLateralGroove1
    End Function
End Class
