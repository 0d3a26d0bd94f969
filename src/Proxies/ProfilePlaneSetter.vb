''' <summary>
''' Assigns a list of NURBS curves to HCSCrossSections on the given Insert.
''' </summary>
Friend NotInheritable Class ProfilePlaneSetter
    Friend Shared Sub Apply(o As Insert, value As List(Of Rhino.Geometry.NurbsCurve))
        o.HCSCrossSections = value
    End Sub
End Class
