''' <summary>
''' Stores a SubD into BLTrimmedByOrthoticSubD, read back by FootSubDReaderC.
''' </summary>
Friend NotInheritable Class FootSubDWriterC
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.SubD)
        o.BLTrimmedByOrthoticSubD = value
    End Sub
End Class
