''' <summary>
''' Returns the Last's BL Brep, the property FootBrepWriterA sets.
''' </summary>
Friend NotInheritable Class FootGeometryReaderA
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.BL
    End Function
End Class
