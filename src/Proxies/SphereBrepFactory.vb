''' <summary>
''' Builds a Brep from a Sphere with RhinoCommon's Brep.CreateFromSphere.
''' </summary>
Friend NotInheritable Class SphereBrepFactory
    Friend Shared Function Invoke(sphere As Rhino.Geometry.Sphere) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreateFromSphere(sphere)
    End Function
End Class
