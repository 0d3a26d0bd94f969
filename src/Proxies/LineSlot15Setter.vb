''' <summary>
''' Assign stores the curve in the DCHLxy3 field of the given Last.
''' </summary>
Friend NotInheritable Class LineSlot15Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCHLxy3 = value
    End Sub
End Class
