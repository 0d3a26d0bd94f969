''' <summary>
''' Returns the Last's BLTrimmedByOrthotic Brep; its id lives in BLTrimmedByOrthoticID.
''' </summary>
Friend NotInheritable Class ModelBrepReaderC
    Friend Shared Function GetModel(o As Last) As Rhino.Geometry.Brep
        Return o.BLTrimmedByOrthotic
    End Function
End Class
