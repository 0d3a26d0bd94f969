''' <summary>The 2D foot import's measuring tools (Foot.Import2DFootModel): the distance between two picked points.</summary>
Friend NotInheritable Class MeasureTools
    Friend Shared Function Distance(a As Rhino.Geometry.Point3d, b As Rhino.Geometry.Point3d) As Double
        Return a.DistanceTo(b)
    End Function
End Class
