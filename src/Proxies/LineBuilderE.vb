''' <summary>
''' Assign stores the curve in the DCTlaxy2 field of the given Last.
''' </summary>
Friend NotInheritable Class LineBuilderE
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCTlaxy2 = value
    End Sub
End Class
