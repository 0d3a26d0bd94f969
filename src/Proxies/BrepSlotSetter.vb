''' <summary>
''' Stores the given NURBS curve list into an Insert's HContactCrossSections, replacing its previous
''' value.
''' </summary>
Friend NotInheritable Class BrepSlotSetter
    Friend Shared Sub SetBrep(o As Insert, value As List(Of Rhino.Geometry.NurbsCurve))
        o.HContactCrossSections = value
    End Sub
End Class
