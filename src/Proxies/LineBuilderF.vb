''' <summary>
''' Assign stores the curve in the DCTlaxy3 field of the given Last.
''' </summary>
Friend NotInheritable Class LineBuilderF
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCTlaxy3 = value
    End Sub
End Class
