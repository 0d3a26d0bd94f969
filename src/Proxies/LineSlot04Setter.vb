''' <summary>
''' Assign stores the curve in the DCApl1 field of the given Last.
''' </summary>
Friend NotInheritable Class LineSlot04Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCApl1 = value
    End Sub
End Class
