''' <summary>
''' Converts a Sphere with Brep.CreateFromSphere, the same call SphereBrepFactory makes.
''' </summary>
Friend NotInheritable Class SphereConverter
    Friend Shared Function ToBrep(sphere As Rhino.Geometry.Sphere) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreateFromSphere(sphere)
    End Function
End Class
