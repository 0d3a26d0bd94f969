''' <summary>
''' Stores a SubD into BLSubD, read back by FootSubDReaderA and FirstPartReader.
''' </summary>
Friend NotInheritable Class FootSubDWriterA
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.SubD)
        o.BLSubD = value
    End Sub
End Class
