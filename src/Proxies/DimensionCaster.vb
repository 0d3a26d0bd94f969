''' <summary>
''' Seven interchangeable shared functions, each returning the Geometry property of the given
''' RhinoObject as GeometryBase, so callers cast it to a concrete dimension type themselves; passing
''' Nothing raises a NullReferenceException.
''' </summary>
Friend NotInheritable Class DimensionCaster
    Friend Shared Function Cast(obj As Rhino.DocObjects.RhinoObject) As Rhino.Geometry.GeometryBase
        Return obj.Geometry
    End Function
    Friend Shared Function Geometry(obj As Rhino.DocObjects.RhinoObject) As Rhino.Geometry.GeometryBase
        Return obj.Geometry
    End Function
    Friend Shared Function GetGeometry(obj As Rhino.DocObjects.RhinoObject) As Rhino.Geometry.GeometryBase
        Return obj.Geometry
    End Function
    Friend Shared Function Invoke(obj As Rhino.DocObjects.RhinoObject) As Rhino.Geometry.GeometryBase
        Return obj.Geometry
    End Function
    Friend Shared Function Resolve(obj As Rhino.DocObjects.RhinoObject) As Rhino.Geometry.GeometryBase
        Return obj.Geometry
    End Function
    Friend Shared Function ToGeometry(obj As Rhino.DocObjects.RhinoObject) As Rhino.Geometry.GeometryBase
        Return obj.Geometry
    End Function
    ''' <summary>
    ''' tmi has the same body as the other six functions, so any of them may be called in its place.
    ''' </summary>
    Friend Shared Function tmi(obj As Rhino.DocObjects.RhinoObject) As Rhino.Geometry.GeometryBase
        Return obj.Geometry
    End Function
End Class

