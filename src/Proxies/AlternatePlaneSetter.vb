''' <summary>
''' Replaces the Insert's A1CSCrossSections with the given list of NURBS curves.
''' </summary>
Friend NotInheritable Class AlternatePlaneSetter
    Friend Shared Sub Apply(o As Insert, value As List(Of Rhino.Geometry.NurbsCurve))
        o.A1CSCrossSections = value
    End Sub
End Class
