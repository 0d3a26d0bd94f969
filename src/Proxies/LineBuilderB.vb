''' <summary>
''' Assign stores the curve in the DCTmaxy2 field of the given Last.
''' </summary>
Friend NotInheritable Class LineBuilderB
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCTmaxy2 = value
    End Sub
End Class
