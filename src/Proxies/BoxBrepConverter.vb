Friend NotInheritable Class BoxBrepConverter
    Friend Shared Function ToBrep(box As Rhino.Geometry.Box) As Rhino.Geometry.Brep
        Return box.ToBrep()
    End Function
    Friend Shared Function toq(box As Rhino.Geometry.Box) As Rhino.Geometry.Brep
        Return box.ToBrep()
    End Function
End Class
