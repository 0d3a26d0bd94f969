''' <summary>
''' Returns the Last's BLIASubDBrep field unchanged; MeshReaderA reads the counterpart without IA.
''' </summary>
Friend NotInheritable Class MeshReaderB
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.BLIASubDBrep
    End Function
End Class
