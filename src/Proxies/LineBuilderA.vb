''' <summary>
''' Assign stores the curve in the DCTmaxy1 field of the given Last.
''' </summary>
Friend NotInheritable Class LineBuilderA
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCTmaxy1 = value
    End Sub
End Class
