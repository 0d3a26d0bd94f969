''' <summary>
''' Returns BLIATrimmedByOrthotic, the Brep that FootBrepWriterD sets.
''' </summary>
Friend NotInheritable Class FootGeometryReaderD
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.BLIATrimmedByOrthotic
    End Function
End Class
