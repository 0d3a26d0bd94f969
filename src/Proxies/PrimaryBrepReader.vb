''' <summary>
''' Reads the BL Brep; PrimaryBrepWriter writes BLSubDBrep, a different property.
''' </summary>
Friend NotInheritable Class PrimaryBrepReader
    Friend Shared Function Read(o As Last) As Rhino.Geometry.Brep
        Return o.BL
    End Function
End Class
