''' <summary>
''' Returns the Last's BLSubD, the same member SubDReaderA reads.
''' </summary>
Friend NotInheritable Class SubDSource
    Friend Shared Function GetSubD(o As Last) As Rhino.Geometry.SubD
        Return o.BLSubD
    End Function
End Class
