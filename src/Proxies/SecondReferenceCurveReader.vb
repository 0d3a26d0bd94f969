''' <summary>
''' Returns the SandalBottomEdgeLateralGroove1 NurbsCurve stored on an Insert.
''' </summary>
Friend NotInheritable Class SecondReferenceCurveReader
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SandalBottomEdgeLateralGroove1
    End Function
End Class
