''' <summary>
''' SetBrep and Write both assign the given Brep to the insert's InsertBody, which InsertBrepReader
''' reads back.
''' </summary>
Friend NotInheritable Class InsertBrepWriter
    Friend Shared Sub SetBrep(o As Insert, value As Rhino.Geometry.Brep)
        o.InsertBody = value
    End Sub
    Friend Shared Sub Write(ByVal s As Insert, ByVal value As Rhino.Geometry.Brep)
        s.InsertBody = value
    End Sub
End Class
