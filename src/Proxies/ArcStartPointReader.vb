''' <summary>
''' Read and GetStart both return Arc.StartPoint, so either name yields the same point for a given
''' arc.
''' </summary>
Friend NotInheritable Class ArcStartPointReader
    Friend Shared Function Read(ByVal arc As Rhino.Geometry.Arc) As Rhino.Geometry.Point3d
        Return arc.StartPoint
    End Function
    Friend Shared Function GetStart(ByVal arc As Rhino.Geometry.Arc) As Rhino.Geometry.Point3d
        Return arc.StartPoint
    End Function
End Class
