''' <summary>
''' Assign stores the curve in the DCTlaxy1 field of the given Last.
''' </summary>
Friend NotInheritable Class LineBuilderD
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCTlaxy1 = value
    End Sub
End Class
