''' <summary>
''' Returns the Last's BLIATrimmedByOrthoticCreaseRetainedSubD without modifying the Last.
''' </summary>
Friend NotInheritable Class SubDReaderH
    Friend Shared Function GetSubD(l As Last) As Rhino.Geometry.SubD
        Return l.BLIATrimmedByOrthoticCreaseRetainedSubD
    End Function
End Class
