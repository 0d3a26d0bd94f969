''' <summary>
''' Reads the Last's BLIA Brep, the same property ShapeWriterB writes.
''' </summary>
Friend NotInheritable Class ShapeReaderB
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.BLIA
    End Function
End Class
