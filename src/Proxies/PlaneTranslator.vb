''' <summary>
''' Shifts a ByRef plane by delta, the same call as PlaneShifter.Shift.
''' </summary>
Friend NotInheritable Class PlaneTranslator
    Friend Shared Function Translate(ByRef plane As Rhino.Geometry.Plane, delta As Rhino.Geometry.Vector3d) As Boolean
        Return plane.Translate(delta)
    End Function
End Class
