''' <summary>
''' GetContour returns the BLSubD member, a SubD rather than a curve.
''' </summary>
Friend NotInheritable Class LastContourReader
    Friend Shared Function GetContour(o As Last) As Rhino.Geometry.SubD
        Return o.BLSubD
    End Function
End Class
