''' <summary>
''' SetValue stores the curve in the DCAmaxy1 field of the given Last.
''' </summary>
Friend NotInheritable Class LineLeaderWriterD
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCAmaxy1 = value
    End Sub
End Class
