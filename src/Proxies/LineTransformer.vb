''' <summary>
''' Applies xform to the line in place, and ByRef is needed because Line is a structure. The method
''' returns the Boolean from Line.Transform.
''' </summary>
Friend NotInheritable Class LineTransformer
    Friend Shared Function Apply(ByRef line As Rhino.Geometry.Line, ByVal xform As Rhino.Geometry.Transform) As Boolean
        Return line.Transform(xform)
    End Function
End Class
