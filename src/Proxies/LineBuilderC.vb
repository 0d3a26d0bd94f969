''' <summary>
''' Assign stores the curve in the DCTmaxy3 field of the given Last.
''' </summary>
Friend NotInheritable Class LineBuilderC
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCTmaxy3 = value
    End Sub
End Class
