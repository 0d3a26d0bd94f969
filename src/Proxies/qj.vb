''' <summary>
''' Stores the given SubD into the given Last's BLSubD property.
''' </summary>
Friend NotInheritable Class qj
    Friend Shared Sub udj(o As Last, value As Rhino.Geometry.SubD)
        o.BLSubD = value
    End Sub
End Class
