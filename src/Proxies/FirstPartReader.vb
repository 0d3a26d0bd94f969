''' <summary>
''' Returns the Last's BLSubD, the same property FootSubDReaderA reads.
''' </summary>
Friend NotInheritable Class FirstPartReader
    Friend Shared Function GetPart(o As Last) As Rhino.Geometry.SubD
        Return o.BLSubD
    End Function
End Class
