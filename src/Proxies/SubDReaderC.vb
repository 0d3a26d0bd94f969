''' <summary>
''' Returns the Last's BLTrimmedByOrthoticSubD. Read and GetSubD give the same value.
''' </summary>
Friend NotInheritable Class SubDReaderC
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.SubD
        Return l.BLTrimmedByOrthoticSubD
    End Function
    Friend Shared Function GetSubD(ByVal l As Last) As Rhino.Geometry.SubD
        Return l.BLTrimmedByOrthoticSubD
    End Function
End Class
