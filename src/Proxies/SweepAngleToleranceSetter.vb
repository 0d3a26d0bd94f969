''' <summary>
''' Sets the sweep tolerance on the SweepOneRail object.
''' </summary>
Friend NotInheritable Class SweepAngleToleranceSetter
    Friend Shared Sub Apply(sweep As Rhino.Geometry.SweepOneRail, value As Double)
        sweep.SweepTolerance = value
    End Sub
End Class
