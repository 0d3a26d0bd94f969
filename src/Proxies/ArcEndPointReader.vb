''' <summary>
''' Read and GetEnd both return the arc's Center property, so either call yields the same point for
''' a given arc.
''' </summary>
Friend NotInheritable Class ArcEndPointReader
    Friend Shared Function Read(ByVal arc As Rhino.Geometry.Arc) As Rhino.Geometry.Point3d
        Return arc.Center
    End Function
    Friend Shared Function GetEnd(ByVal arc As Rhino.Geometry.Arc) As Rhino.Geometry.Point3d
        Return arc.Center
    End Function
End Class
