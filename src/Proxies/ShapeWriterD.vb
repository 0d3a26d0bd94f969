''' <summary>
''' Stores a Brep in BLIATrimmedByOrthotic, which ShapeReaderD reads back.
''' </summary>
Friend NotInheritable Class ShapeWriterD
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Rhino.Geometry.Brep)
        l.BLIATrimmedByOrthotic = value
    End Sub
End Class
