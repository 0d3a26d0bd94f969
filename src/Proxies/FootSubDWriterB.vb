''' <summary>
''' Stores a SubD into BLIASubD, read back by FootSubDReaderB.
''' </summary>
Friend NotInheritable Class FootSubDWriterB
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.SubD)
        o.BLIASubD = value
    End Sub
End Class
