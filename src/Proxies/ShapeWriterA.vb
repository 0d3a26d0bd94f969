''' <summary>
''' Stores a Brep in the Last's BL property, which ShapeReaderA reads back.
''' </summary>
Friend NotInheritable Class ShapeWriterA
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Rhino.Geometry.Brep)
        l.BL = value
    End Sub
End Class
