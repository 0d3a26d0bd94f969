''' <summary>
''' Assign stores the curve in the DCApxz3 field of the given Last.
''' </summary>
Friend NotInheritable Class LineSlot03Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCApxz3 = value
    End Sub
End Class
