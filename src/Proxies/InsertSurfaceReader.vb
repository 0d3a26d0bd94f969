''' <summary>
''' Returns the Brep InsertTop, which InsertSubDSetter.Apply sets.
''' </summary>
Friend NotInheritable Class InsertSurfaceReader
    Friend Shared Function GetSurface(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertTop
    End Function
End Class
