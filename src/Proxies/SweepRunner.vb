''' <summary>
''' Runs an already configured one-rail sweep, so framing and tolerance setters must be applied
''' first.
''' </summary>
Friend NotInheritable Class SweepRunner
    Friend Shared Function Perform(sweep As Rhino.Geometry.SweepOneRail, rail As Rhino.Geometry.Curve, crossSections As IEnumerable(Of Rhino.Geometry.Curve)) As Rhino.Geometry.Brep()
        Return sweep.PerformSweep(rail, crossSections)
    End Function
End Class
