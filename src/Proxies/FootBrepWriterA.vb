''' <summary>
''' Stores a Brep into the Last's BL; FootGeometryReaderA reads it back.
''' </summary>
Friend NotInheritable Class FootBrepWriterA
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.Brep)
        o.BL = value
    End Sub
End Class
