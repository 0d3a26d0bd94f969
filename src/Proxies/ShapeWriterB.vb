''' <summary>
''' Stores a Brep in the Last's BLIA property, which ShapeReaderB reads back.
''' </summary>
Friend NotInheritable Class ShapeWriterB
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Rhino.Geometry.Brep)
        l.BLIA = value
    End Sub
End Class
