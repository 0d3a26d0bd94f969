''' <summary>
''' SetValue stores the curve in the DCAmaxy2 field of the given Last.
''' </summary>
Friend NotInheritable Class LineLeaderWriterE
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCAmaxy2 = value
    End Sub
End Class
