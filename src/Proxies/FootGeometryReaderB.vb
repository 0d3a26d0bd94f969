''' <summary>
''' Returns the Last's BLIA Brep, the property FootBrepWriterB sets.
''' </summary>
Friend NotInheritable Class FootGeometryReaderB
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.BLIA
    End Function
End Class
