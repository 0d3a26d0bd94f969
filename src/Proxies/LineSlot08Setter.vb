''' <summary>
''' Assign stores the curve in the DCApm2 field of the given Last.
''' </summary>
Friend NotInheritable Class LineSlot08Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCApm2 = value
    End Sub
End Class
