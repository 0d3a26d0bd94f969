Imports Rhino.Geometry

Namespace BrariRex
    ''' <summary>Functions the flatten and gaze commands (CommandEvents.vb) call unqualified.</summary>
    Friend Module CommandEventsModule
        ' The brep of a surface of the last (its wavy art-stamp surfaces), for meshing.
        Friend Function ExtractBrep(surface As Surface) As Brep
            Return Brep.CreateFromSurface(surface)
        End Function
    End Module
End Namespace
