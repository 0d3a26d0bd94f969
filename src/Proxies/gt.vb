''' <summary>
''' Returns the Last's BLTrimmedByOrthoticSubD SubD exactly as the property yields it.
''' </summary>
Friend NotInheritable Class gt
    Friend Shared Function tks(o As Last) As Rhino.Geometry.SubD
        Return o.BLTrimmedByOrthoticSubD
    End Function
End Class
