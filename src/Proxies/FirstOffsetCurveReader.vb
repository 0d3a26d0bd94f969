''' <summary>
''' Reads SandalBottomEdgeMedialGroove2 from an Insert; FirstOffsetCurveWriter sets that same
''' property.
''' </summary>
Friend NotInheritable Class FirstOffsetCurveReader
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SandalBottomEdgeMedialGroove2
    End Function
End Class
