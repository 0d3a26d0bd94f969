''' <summary>
''' Returns the last's BLIATrimmedByOrthoticSubD exactly as the property gives it.
''' </summary>
Friend NotInheritable Class TruncatedMtpSubDSource
    Friend Shared Function GetSubD(o As Last) As Rhino.Geometry.SubD
        Return o.BLIATrimmedByOrthoticSubD
    End Function
End Class
