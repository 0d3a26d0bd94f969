''' <summary>
''' Moves geometry in place by the translation vector, so (0,0,5) raises it 5 units along Z. All
''' five methods call GeometryBase.Translate and return whether the move succeeded. The caller's own
''' object is changed rather than a copy, so duplicate it first if the original must survive.
''' </summary>
Friend NotInheritable Class SurfaceSetter
    Friend Shared Function Apply(geometry As Rhino.Geometry.GeometryBase, translation As Rhino.Geometry.Vector3d) As Boolean
        Return geometry.Translate(translation)
    End Function
    Friend Shared Function Invoke(geometry As Rhino.Geometry.GeometryBase, translation As Rhino.Geometry.Vector3d) As Boolean
        Return geometry.Translate(translation)
    End Function
    Friend Shared Function Move(geometry As Rhino.Geometry.GeometryBase, translation As Rhino.Geometry.Vector3d) As Boolean
        Return geometry.Translate(translation)
    End Function
    Friend Shared Function Transform(geometry As Rhino.Geometry.GeometryBase, translation As Rhino.Geometry.Vector3d) As Boolean
        Return geometry.Translate(translation)
    End Function
    Friend Shared Function Translate(geometry As Rhino.Geometry.GeometryBase, translation As Rhino.Geometry.Vector3d) As Boolean
        Return geometry.Translate(translation)
    End Function
End Class

