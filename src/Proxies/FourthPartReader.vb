''' <summary>
''' Returns the Last's BLIATrimmedByOrthoticSubD, the same member that GeometryCache09 exposes.
''' </summary>
Friend NotInheritable Class FourthPartReader
    Friend Shared Function GetPart(o As Last) As Rhino.Geometry.SubD
        Return o.BLIATrimmedByOrthoticSubD
    End Function
End Class
