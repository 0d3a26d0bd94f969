''' <summary>
''' Assign stores the curve in the DCApl2 field of the given Last.
''' </summary>
Friend NotInheritable Class LineSlot05Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCApl2 = value
    End Sub
End Class
