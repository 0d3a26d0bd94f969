''' <summary>
''' Stores the given SubD into the given Last's BLIASubD property.
''' </summary>
Friend NotInheritable Class qm
    Friend Shared Sub udp(o As Last, value As Rhino.Geometry.SubD)
        o.BLIASubD = value
    End Sub
End Class
