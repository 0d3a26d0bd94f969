''' <summary>
''' Stores the given Brep into the given Bottom's BodyMain property.
''' </summary>
Friend NotInheritable Class uv
    Friend Shared Sub umh(o As Bottom, value As Rhino.Geometry.Brep)
        o.BodyMain = value
    End Sub
End Class
