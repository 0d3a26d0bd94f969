''' <summary>
''' Returns the Last's BLSubD. Read and GetSubD give the same value.
''' </summary>
Friend NotInheritable Class SubDReaderA
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.SubD
        Return l.BLSubD
    End Function
    Friend Shared Function GetSubD(ByVal l As Last) As Rhino.Geometry.SubD
        Return l.BLSubD
    End Function
End Class
