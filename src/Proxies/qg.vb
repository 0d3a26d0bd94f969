''' <summary>
''' Stores the given SubD into the Last's BLIATrimmedByOrthoticSubD property.
''' </summary>
Friend NotInheritable Class qg
    Friend Shared Sub udd(o As Last, value As Rhino.Geometry.SubD)
        o.BLIATrimmedByOrthoticSubD = value
    End Sub
End Class
