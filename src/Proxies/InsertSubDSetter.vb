Friend NotInheritable Class InsertSubDSetter
    Friend Shared Sub Apply(o As Insert, brep As Rhino.Geometry.Brep)
        o.InsertTop = brep
    End Sub
End Class
