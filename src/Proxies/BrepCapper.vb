''' <summary>
''' Wrappers that cap a brep's planar openings through RhinoCommon's CapPlanarHoles at the caller's
''' tolerance and return the capped brep it produces. All three methods make the identical call.
''' </summary>
Friend NotInheritable Class BrepCapper
    Friend Shared Function Cap(brep As Rhino.Geometry.Brep, tolerance As Double) As Rhino.Geometry.Brep
        Return brep.CapPlanarHoles(tolerance)
    End Function
    Friend Shared Function CapPlanarHoles(brep As Rhino.Geometry.Brep, tolerance As Double) As Rhino.Geometry.Brep
        Return brep.CapPlanarHoles(tolerance)
    End Function
    Friend Shared Function tnm(brep As Rhino.Geometry.Brep, tolerance As Double) As Rhino.Geometry.Brep
        Return brep.CapPlanarHoles(tolerance)
    End Function
End Class
