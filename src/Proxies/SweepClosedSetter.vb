''' <summary>
''' Sets whether the one-rail sweep produces a closed result.
''' </summary>
Friend NotInheritable Class SweepClosedSetter
    Friend Shared Sub Apply(sweep As Rhino.Geometry.SweepOneRail, value As Boolean)
        sweep.ClosedSweep = value
    End Sub
End Class
