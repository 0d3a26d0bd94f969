''' <summary>
''' Removes points lying within tolerance of another point, returning the kept points as an array.
''' </summary>
Friend NotInheritable Class PointCuller
    Friend Shared Function Invoke(points As IEnumerable(Of Rhino.Geometry.Point3d), tolerance As Double) As Rhino.Geometry.Point3d()
        Return Rhino.Geometry.Point3d.CullDuplicates(points, tolerance)
    End Function
End Class
