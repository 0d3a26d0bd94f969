''' <summary>
''' Returns BLSubD, which FootSubDWriterA sets and FirstPartReader also returns.
''' </summary>
Friend NotInheritable Class FootSubDReaderA
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.SubD
        Return o.BLSubD
    End Function
End Class
