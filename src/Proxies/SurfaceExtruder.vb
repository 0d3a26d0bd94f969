''' <summary>
''' Builds extrusion surfaces from a profile curve. The four two-argument methods behave
''' identically: each sweeps the profile along the direction vector, whose length is the extrusion
''' distance, so a vector of (0,0,10) makes a surface 10 units tall. The three-argument Extrude
''' instead builds an Extrusion from a planar curve.
''' </summary>
Friend NotInheritable Class SurfaceExtruder
    Friend Shared Function CreateExtrusion(profile As Rhino.Geometry.Curve, direction As Rhino.Geometry.Vector3d) As Rhino.Geometry.Surface
        Return Rhino.Geometry.Surface.CreateExtrusion(profile, direction)
    End Function
    Friend Shared Function Extrude(profile As Rhino.Geometry.Curve, direction As Rhino.Geometry.Vector3d) As Rhino.Geometry.Surface
        Return Rhino.Geometry.Surface.CreateExtrusion(profile, direction)
    End Function
    Friend Shared Function Invoke(profile As Rhino.Geometry.Curve, direction As Rhino.Geometry.Vector3d) As Rhino.Geometry.Surface
        Return Rhino.Geometry.Surface.CreateExtrusion(profile, direction)
    End Function
    Friend Shared Function tnk(profile As Rhino.Geometry.Curve, direction As Rhino.Geometry.Vector3d) As Rhino.Geometry.Surface
        Return Rhino.Geometry.Surface.CreateExtrusion(profile, direction)
    End Function
    ''' <summary>
    ''' Extrudes the planar curve by height along its plane's normal; cap closes the ends when the
    ''' curve is closed.
    ''' </summary>
    Friend Shared Function Extrude(planarCurve As Rhino.Geometry.Curve, height As Double, cap As Boolean) As Rhino.Geometry.Surface
        Return Rhino.Geometry.Extrusion.Create(planarCurve, height, cap)
    End Function
End Class
