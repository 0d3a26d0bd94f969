Friend NotInheritable Class BoundingBoxConverter
    ''' <summary>
    ''' Turns an axis-aligned bounding box into a box-shaped Brep, as BoxBrepFactory also does.
    ''' </summary>
    Friend Shared Function ToBrep(box As Rhino.Geometry.BoundingBox) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreateFromBox(box)
    End Function
End Class
