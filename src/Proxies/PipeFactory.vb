''' <summary>
''' Builds constant-radius pipes along a rail through Brep.CreatePipe, forwarding every argument
''' unchanged, including the cap mode and both tolerances.
''' </summary>
Friend NotInheritable Class PipeFactory
    Friend Shared Function CreatePipe(rail As Rhino.Geometry.Curve, radius As Double, localBlending As Boolean, cap As Rhino.Geometry.PipeCapMode, fitRail As Boolean, absoluteTolerance As Double, angleToleranceRadians As Double) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.CreatePipe(rail, radius, localBlending, cap, fitRail, absoluteTolerance, angleToleranceRadians)
    End Function
    ''' <summary>
    ''' Invoke repeats CreatePipe exactly, and PipeBuilder.CreatePipe makes the same call, so
    ''' callers may use any of the three.
    ''' </summary>
    Friend Shared Function Invoke(rail As Rhino.Geometry.Curve, radius As Double, localBlending As Boolean, cap As Rhino.Geometry.PipeCapMode, fitRail As Boolean, absoluteTolerance As Double, angleToleranceRadians As Double) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.CreatePipe(rail, radius, localBlending, cap, fitRail, absoluteTolerance, angleToleranceRadians)
    End Function
End Class
