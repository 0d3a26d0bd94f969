Friend NotInheritable Class BoxBrepFactory
    ''' <summary>
    ''' Builds a Brep from an axis-aligned bounding box through Brep.CreateFromBox, as
    ''' BoundingBoxConverter does.
    ''' </summary>
    Friend Shared Function Create(box As Rhino.Geometry.BoundingBox) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreateFromBox(box)
    End Function
End Class
