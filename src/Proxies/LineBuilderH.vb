''' <summary>
''' Assign stores the curve in the DCLTCmp2 field of the given Last.
''' </summary>
Friend NotInheritable Class LineBuilderH
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCLTCmp2 = value
    End Sub
End Class
