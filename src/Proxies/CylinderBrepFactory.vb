''' <summary>
''' tls converts a cylinder to a brep; with both caps True the result is a closed solid.
''' </summary>
Friend NotInheritable Class CylinderBrepFactory
    Friend Shared Function tls(cylinder As Rhino.Geometry.Cylinder, capBottom As Boolean, capTop As Boolean) As Rhino.Geometry.Brep
        Return cylinder.ToBrep(capBottom, capTop)
    End Function
End Class
