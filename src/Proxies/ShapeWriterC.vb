''' <summary>
''' Stores a Brep in BLTrimmedByOrthotic, which ShapeReaderC reads back.
''' </summary>
Friend NotInheritable Class ShapeWriterC
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Rhino.Geometry.Brep)
        l.BLTrimmedByOrthotic = value
    End Sub
End Class
