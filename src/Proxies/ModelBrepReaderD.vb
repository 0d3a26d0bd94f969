''' <summary>
''' Returns the Last's BLIATrimmedByOrthotic Brep; its id lives in BLIATrimmedByOrthoticID.
''' </summary>
Friend NotInheritable Class ModelBrepReaderD
    Friend Shared Function GetModel(o As Last) As Rhino.Geometry.Brep
        Return o.BLIATrimmedByOrthotic
    End Function
End Class
