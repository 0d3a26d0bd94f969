''' <summary>
''' Returns the Last's BLSubDBrep field unchanged; MeshReaderB reads the BLIA counterpart.
''' </summary>
Friend NotInheritable Class MeshReaderA
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.BLSubDBrep
    End Function
End Class
