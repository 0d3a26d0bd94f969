''' <summary>
''' Returns the Last's BLIATrimmedByOrthoticSubD. Read and GetSubD give the same value.
''' </summary>
Friend NotInheritable Class SubDReaderD
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.SubD
        Return l.BLIATrimmedByOrthoticSubD
    End Function
    Friend Shared Function GetSubD(ByVal l As Last) As Rhino.Geometry.SubD
        Return l.BLIATrimmedByOrthoticSubD
    End Function
End Class
