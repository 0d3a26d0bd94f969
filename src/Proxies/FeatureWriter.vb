''' <summary>
''' SetBody replaces the Insert's A2CSCrossSections with the given list of curves.
''' </summary>
Friend NotInheritable Class FeatureWriter
    Friend Shared Sub SetBody(o As Insert, value As List(Of Rhino.Geometry.NurbsCurve))
        o.A2CSCrossSections = value
    End Sub
End Class
