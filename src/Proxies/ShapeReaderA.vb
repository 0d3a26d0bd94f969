''' <summary>
''' Reads the Last's BL Brep, the same property ShapeWriterA writes.
''' </summary>
Friend NotInheritable Class ShapeReaderA
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.BL
    End Function
End Class
