''' <summary>
''' Returns the SandalBottomEdgeLateralGroove2 NurbsCurve of an Insert; SecondOffsetCurveWriter sets
''' it.
''' </summary>
Friend NotInheritable Class SecondOffsetCurveReader
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SandalBottomEdgeLateralGroove2
    End Function
End Class
