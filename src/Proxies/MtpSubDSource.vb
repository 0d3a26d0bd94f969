''' <summary>
''' Returns the Last's BLIASubD SubD field without changing it.
''' </summary>
Friend NotInheritable Class MtpSubDSource
    Friend Shared Function GetSubD(o As Last) As Rhino.Geometry.SubD
        Return o.BLIASubD
    End Function
End Class
