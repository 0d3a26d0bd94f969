''' <summary>
''' Assign stores the curve in the DCHMxy3 field of the given Last.
''' </summary>
Friend NotInheritable Class LineSlot12Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCHMxy3 = value
    End Sub
End Class
