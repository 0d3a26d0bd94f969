''' <summary>
''' Replaces the Insert's TCSCrossSections list with the given list of NURBS curves.
''' </summary>
Friend NotInheritable Class MirroredRibbonBaseSetter
    Friend Shared Sub SetBase(o As Insert, value As List(Of Rhino.Geometry.NurbsCurve))
        o.TCSCrossSections = value
    End Sub
End Class
