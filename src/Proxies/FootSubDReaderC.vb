''' <summary>
''' Returns BLTrimmedByOrthoticSubD, the SubD that FootSubDWriterC stores.
''' </summary>
Friend NotInheritable Class FootSubDReaderC
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.SubD
        Return o.BLTrimmedByOrthoticSubD
    End Function
End Class
