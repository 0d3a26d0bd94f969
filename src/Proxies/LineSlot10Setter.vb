''' <summary>
''' Assign stores the curve in the DCHMxy1 field of the given Last.
''' </summary>
Friend NotInheritable Class LineSlot10Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCHMxy1 = value
    End Sub
End Class
