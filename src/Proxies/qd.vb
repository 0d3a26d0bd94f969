''' <summary>
''' Stores the given SubD into the Last's BLTrimmedByOrthoticSubD property.
''' </summary>
Friend NotInheritable Class qd
    Friend Shared Sub ucx(o As Last, value As Rhino.Geometry.SubD)
        o.BLTrimmedByOrthoticSubD = value
    End Sub
End Class
