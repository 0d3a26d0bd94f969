''' <summary>
''' Sets the sweep's angle tolerance in radians; one degree is about 0.01745.
''' </summary>
Friend NotInheritable Class SweepToleranceSetter
    Friend Shared Sub Apply(sweep As Rhino.Geometry.SweepOneRail, value As Double)
        sweep.AngleToleranceRadians = value
    End Sub
End Class
