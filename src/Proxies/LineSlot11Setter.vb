''' <summary>
''' Assign stores the curve in the DCHMxy2 field of the given Last.
''' </summary>
Friend NotInheritable Class LineSlot11Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCHMxy2 = value
    End Sub
End Class
