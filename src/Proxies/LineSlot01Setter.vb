''' <summary>
''' Assign stores the curve in the DCApxz1 field of the given Last.
''' </summary>
Friend NotInheritable Class LineSlot01Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCApxz1 = value
    End Sub
End Class
