''' <summary>
''' Returns the Last's BLTrimmedByOrthoticCreaseRetainedSubD without modifying the Last.
''' </summary>
Friend NotInheritable Class SubDReaderF
    Friend Shared Function GetSubD(l As Last) As Rhino.Geometry.SubD
        Return l.BLTrimmedByOrthoticCreaseRetainedSubD
    End Function
End Class
