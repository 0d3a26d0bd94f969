''' <summary>
''' Turns a Sphere into a Brep through the structure's own ToBrep method.
''' </summary>
Friend NotInheritable Class SphereBrepConverter
    Friend Shared Function ToBrep(sphere As Rhino.Geometry.Sphere) As Rhino.Geometry.Brep
        Return sphere.ToBrep()
    End Function
End Class
