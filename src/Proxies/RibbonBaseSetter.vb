''' <summary>
''' Replaces the Insert's A3CSCrossSections list with the given NurbsCurve list.
''' </summary>
Friend NotInheritable Class RibbonBaseSetter
    Friend Shared Sub SetBase(o As Insert, value As List(Of Rhino.Geometry.NurbsCurve))
        o.A3CSCrossSections = value
    End Sub
End Class
