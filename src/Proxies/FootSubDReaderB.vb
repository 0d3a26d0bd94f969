''' <summary>
''' Returns BLIASubD, the SubD that FootSubDWriterB stores.
''' </summary>
Friend NotInheritable Class FootSubDReaderB
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.SubD
        Return o.BLIASubD
    End Function
End Class
