Friend NotInheritable Class BottomSubDSetter
    Friend Shared Sub Apply(o As Bottom, brep As Rhino.Geometry.Brep)
        o.BodyMain = brep
    End Sub
End Class
