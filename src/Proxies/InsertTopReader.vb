''' <summary>
''' Returns the Brep InsertTop, the same property InsertSurfaceReader returns.
''' </summary>
Friend NotInheritable Class InsertTopReader
    Friend Shared Function GetTop(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertTop
    End Function
End Class
