''' <summary>
''' Stores a SubD into BLIATrimmedByOrthoticSubD, read back by FootSubDReaderD.
''' </summary>
Friend NotInheritable Class FootSubDWriterD
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.SubD)
        o.BLIATrimmedByOrthoticSubD = value
    End Sub
End Class
