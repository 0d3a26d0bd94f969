''' <summary>
''' Assign stores the curve in the DCHLxy1 field of the given Last.
''' </summary>
Friend NotInheritable Class LineSlot13Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCHLxy1 = value
    End Sub
End Class
