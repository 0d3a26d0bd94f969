''' <summary>
''' Invoke returns the raw array from RhinoCommon's CreateBooleanIntersection, the volume common to
''' both breps at the tolerance.
''' </summary>
Friend NotInheritable Class BrepIntersectionChecker
    Friend Shared Function Invoke(first As Rhino.Geometry.Brep, second As Rhino.Geometry.Brep, tolerance As Double) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.CreateBooleanIntersection(first, second, tolerance)
    End Function
End Class
