''' <summary>
''' Plane and Cylinder are structures, so the plane copy is transformed, assigned back and returned
''' through ByRef.
''' </summary>
Friend NotInheritable Class CylinderTransformer
    Friend Shared Sub Apply(ByRef cylinder As Rhino.Geometry.Cylinder, xform As Rhino.Geometry.Transform)
        Dim basePlane As Rhino.Geometry.Plane = cylinder.BasePlane
        basePlane.Transform(xform)
        cylinder.BasePlane = basePlane
    End Sub
End Class
