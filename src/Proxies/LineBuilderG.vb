''' <summary>
''' Assign stores the curve in the DCLTCmp1 field of the given Last.
''' </summary>
Friend NotInheritable Class LineBuilderG
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCLTCmp1 = value
    End Sub
End Class
