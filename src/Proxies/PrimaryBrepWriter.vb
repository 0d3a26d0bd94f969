''' <summary>
''' Assigns a Brep to BLSubDBrep, which is a different property from the BL that PrimaryBrepReader
''' reads.
''' </summary>
Friend NotInheritable Class PrimaryBrepWriter
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.Brep)
        o.BLSubDBrep = value
    End Sub
End Class
