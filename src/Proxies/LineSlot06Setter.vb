''' <summary>
''' Assign stores the curve in the DCApl3 field of the given Last.
''' </summary>
Friend NotInheritable Class LineSlot06Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCApl3 = value
    End Sub
End Class
