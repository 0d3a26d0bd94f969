''' <summary>
''' Returns the BLTrimmedByOrthoticSubD SubD object held by a Last.
''' </summary>
Friend NotInheritable Class SecondPartReader
    Friend Shared Function GetPart(o As Last) As Rhino.Geometry.SubD
        Return o.BLTrimmedByOrthoticSubD
    End Function
End Class
