''' <summary>
''' Assign stores the curve in the DCApm1 field of the given Last.
''' </summary>
Friend NotInheritable Class LineSlot07Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCApm1 = value
    End Sub
End Class
