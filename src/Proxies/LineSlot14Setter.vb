''' <summary>
''' Assign stores the curve in the DCHLxy2 field of the given Last.
''' </summary>
Friend NotInheritable Class LineSlot14Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCHLxy2 = value
    End Sub
End Class
