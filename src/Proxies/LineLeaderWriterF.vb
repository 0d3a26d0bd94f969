''' <summary>
''' SetValue stores the curve in the DCAmaxy3 field of the given Last.
''' </summary>
Friend NotInheritable Class LineLeaderWriterF
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCAmaxy3 = value
    End Sub
End Class
