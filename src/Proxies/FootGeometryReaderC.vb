''' <summary>
''' Returns BLTrimmedByOrthotic, the Brep that FootBrepWriterC sets.
''' </summary>
Friend NotInheritable Class FootGeometryReaderC
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.BLTrimmedByOrthotic
    End Function
End Class
