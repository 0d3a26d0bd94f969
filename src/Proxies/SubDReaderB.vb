''' <summary>
''' Returns the Last's BLIASubD. Read and GetSubD give the same value.
''' </summary>
Friend NotInheritable Class SubDReaderB
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.SubD
        Return l.BLIASubD
    End Function
    Friend Shared Function GetSubD(ByVal l As Last) As Rhino.Geometry.SubD
        Return l.BLIASubD
    End Function
End Class
