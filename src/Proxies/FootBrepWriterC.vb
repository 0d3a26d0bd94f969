''' <summary>
''' Stores a Brep into BLTrimmedByOrthotic; FootGeometryReaderC reads it back.
''' </summary>
Friend NotInheritable Class FootBrepWriterC
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.Brep)
        o.BLTrimmedByOrthotic = value
    End Sub
End Class
