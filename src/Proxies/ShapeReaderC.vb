''' <summary>
''' Reads the Last's BLTrimmedByOrthotic Brep, the property ShapeWriterC writes.
''' </summary>
Friend NotInheritable Class ShapeReaderC
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.BLTrimmedByOrthotic
    End Function
End Class
