''' <summary>
''' Fillets the listed brep edges through Brep.CreateFilletEdges. The edge indices, start radii and
''' end radii are matched by position, so the radii at one position give one edge's start and end
''' radius.
''' </summary>
Friend NotInheritable Class FilletBuilder
    Friend Shared Function Create(brep As Rhino.Geometry.Brep, edgeIndices As IEnumerable(Of Integer), startRadii As IEnumerable(Of Double), endRadii As IEnumerable(Of Double), blendType As Rhino.Geometry.BlendType, railType As Rhino.Geometry.RailType, tolerance As Double) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.CreateFilletEdges(brep, edgeIndices, startRadii, endRadii, blendType, railType, tolerance)
    End Function
End Class
