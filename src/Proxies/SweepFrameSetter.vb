''' <summary>
''' Sets a one-rail sweep to roadlike-top framing before the sweep is performed.
''' </summary>
Friend NotInheritable Class SweepFrameSetter
    Friend Shared Sub Apply(sweep As Rhino.Geometry.SweepOneRail)
        sweep.SetToRoadlikeTop()
    End Sub
End Class
