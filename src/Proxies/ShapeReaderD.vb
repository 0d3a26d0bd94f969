''' <summary>
''' Reads the Last's BLIATrimmedByOrthotic Brep, the property ShapeWriterD writes.
''' </summary>
Friend NotInheritable Class ShapeReaderD
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.BLIATrimmedByOrthotic
    End Function
End Class
