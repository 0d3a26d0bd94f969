''' <summary>
''' Returns the InsertTopSurfaceNetworked surface of the given Insert, typed as a Surface.
''' </summary>
Friend NotInheritable Class ContourListSource
    Friend Shared Function [Get](o As Insert) As Rhino.Geometry.Surface
        Return o.InsertTopSurfaceNetworked
    End Function
End Class
