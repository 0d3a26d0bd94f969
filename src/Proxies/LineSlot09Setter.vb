''' <summary>
''' Assign stores the curve in the DCApm3 field of the given Last.
''' </summary>
Friend NotInheritable Class LineSlot09Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCApm3 = value
    End Sub
End Class
