''' <summary>
''' Returns BLIATrimmedByOrthoticSubD, the SubD that FootSubDWriterD stores.
''' </summary>
Friend NotInheritable Class FootSubDReaderD
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.SubD
        Return o.BLIATrimmedByOrthoticSubD
    End Function
End Class
