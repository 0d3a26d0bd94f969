''' <summary>
''' Three static wrappers around RhinoCommon's Brep.CreatePatch. Each passes all eleven arguments
''' through unchanged and returns the patch brep directly, with no checks or defaults added, so
''' Build, CreatePatch and weo are interchangeable.
''' </summary>
Friend NotInheritable Class BrepBuilder
    ''' <summary>
    ''' Fits a patch surface to the given curves, points or other geometry. startingSurface, uSpans
    ''' and vSpans, pointSpacing, flexibility and surfacePull shape the fit. fixEdges says which
    ''' edges of the starting surface stay fixed, and trim asks for the result to be trimmed.
    ''' </summary>
    Friend Shared Function Build(geometry As IEnumerable(Of Rhino.Geometry.GeometryBase), startingSurface As Rhino.Geometry.Surface, uSpans As Integer, vSpans As Integer, trim As Boolean, tangency As Boolean, pointSpacing As Double, flexibility As Double, surfacePull As Double, fixEdges As Boolean(), tolerance As Double) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreatePatch(geometry, startingSurface, uSpans, vSpans, trim, tangency, pointSpacing, flexibility, surfacePull, fixEdges, tolerance)
    End Function
    ''' <summary>
    ''' Makes the same library call as Build, with the arguments in the same order.
    ''' </summary>
    Friend Shared Function CreatePatch(geometry As IEnumerable(Of Rhino.Geometry.GeometryBase), startingSurface As Rhino.Geometry.Surface, uSpans As Integer, vSpans As Integer, trim As Boolean, tangency As Boolean, pointSpacing As Double, flexibility As Double, surfacePull As Double, fixEdges As Boolean(), tolerance As Double) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreatePatch(geometry, startingSurface, uSpans, vSpans, trim, tangency, pointSpacing, flexibility, surfacePull, fixEdges, tolerance)
    End Function
    Friend Shared Function weo(geometry As IEnumerable(Of Rhino.Geometry.GeometryBase), startingSurface As Rhino.Geometry.Surface, uSpans As Integer, vSpans As Integer, trim As Boolean, tangency As Boolean, pointSpacing As Double, flexibility As Double, surfacePull As Double, fixEdges As Boolean(), tolerance As Double) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreatePatch(geometry, startingSurface, uSpans, vSpans, trim, tangency, pointSpacing, flexibility, surfacePull, fixEdges, tolerance)
    End Function
End Class
