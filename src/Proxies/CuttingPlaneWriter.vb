''' <summary>
''' SetCuttingPlane stores the given brep as the bottom's HeelFrontCutterBrep.
''' </summary>
Friend NotInheritable Class CuttingPlaneWriter
    Friend Shared Sub SetCuttingPlane(b As Bottom, value As Rhino.Geometry.Brep)
        b.HeelFrontCutterBrep = value
    End Sub
End Class
