''' <summary>
''' Returns the last's BLTrimmedByOrthoticSubD exactly as the property gives it.
''' </summary>
Friend NotInheritable Class TruncatedSubDSource
    Friend Shared Function GetSubD(o As Last) As Rhino.Geometry.SubD
        Return o.BLTrimmedByOrthoticSubD
    End Function
End Class
