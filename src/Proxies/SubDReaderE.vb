''' <summary>
''' Returns the Last's BLTrimmedByOrthoticSubD, the member SubDReaderC also reads.
''' </summary>
Friend NotInheritable Class SubDReaderE
    Friend Shared Function GetSubD(l As Last) As Rhino.Geometry.SubD
        Return l.BLTrimmedByOrthoticSubD
    End Function
End Class
