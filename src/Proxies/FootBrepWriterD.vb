''' <summary>
''' Stores a Brep into BLIATrimmedByOrthotic; FootGeometryReaderD reads it back.
''' </summary>
Friend NotInheritable Class FootBrepWriterD
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.Brep)
        o.BLIATrimmedByOrthotic = value
    End Sub
End Class
