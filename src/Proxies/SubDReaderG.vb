''' <summary>
''' Returns the Last's BLIATrimmedByOrthoticSubD, the member SubDReaderD also reads.
''' </summary>
Friend NotInheritable Class SubDReaderG
    Friend Shared Function GetSubD(l As Last) As Rhino.Geometry.SubD
        Return l.BLIATrimmedByOrthoticSubD
    End Function
End Class
