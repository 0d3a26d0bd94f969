''' <summary>
''' Stores a Brep into the Last's BLIA; FootGeometryReaderB reads it back.
''' </summary>
Friend NotInheritable Class FootBrepWriterB
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.Brep)
        o.BLIA = value
    End Sub
End Class
